#!/usr/bin/env python3
"""Stand-in for the two HTTP JSON services of the e-invoicing intermediary that BelneNix calls:
the PDF rendering of an invoice (https://fatturab2b.it/xmltopdf/<originale|compatta>) and the courtesy
e-mails (https://api.fatturab2b.net/v1/emails). A local HTTP service on 127.0.0.1, beside fehub.py
(it shares its store and its FatturaPA reading).

POST /xmltopdf/originale|compatta  {"XMLBase64": ..., "FileName": ...} with "Authorization: Bearer
    <token>": the answer is the base64 of a PDF of the invoice's fields (compatta: without the lines),
    or a text starting with "errore" when the XML is not a FatturaPA.
POST /v1/emails  {"IdSdiFattura", "RagioneSocialeMittente", "PartitaIvaMittente",
    "RagioneSocialeDestinatario", "PartitaIvaDestinatario", "CodiceFiscaleDestinatario",
    "EmailDestinatario", "DescrizioneFattura", "NomeSoftware"} with "Authorization: Secret <secret>":
    the courtesy copy of an invoice sent through fehub (found by its SdI id in <codice>/inviate/) is
    written as an .eml with the invoice's PDF attached into <cartella>/email/ (the outbox).
A wrong token or secret gets 401. Defaults: the token and secret BelneNix sends.
Start: python3 stubs/FEHub/fatturab2b.py --porta 8766 [--cartella DIR] [--token T] [--secret S]
"""
import argparse, base64, datetime, json, os, re, textwrap
import xml.etree.ElementTree as ET
from email.message import EmailMessage
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer

import fehub
from fehub import testo, figli, anagrafica

TOKEN = "<API_TOKEN>"
SECRET = "<API_SECRET>"


# ---------------------------------------------------------------- the invoice as lines of text

def soggetto(nodo):
    """Name, VAT number / fiscal code and address of a party (ordinary or simplified format)."""
    if nodo is None:
        return []
    nome = anagrafica(nodo) or testo(nodo, "Denominazione") or (testo(nodo, "Nome") + " " + testo(nodo, "Cognome")).strip() \
        or testo(nodo, "AltriDatiIdentificativi/Denominazione") \
        or (testo(nodo, "AltriDatiIdentificativi/Nome") + " " + testo(nodo, "AltriDatiIdentificativi/Cognome")).strip()
    piva = testo(nodo, "DatiAnagrafici/IdFiscaleIVA/IdCodice") or testo(nodo, "IdFiscaleIVA/IdCodice") \
        or testo(nodo, "IdentificativiFiscali/IdFiscaleIVA/IdCodice")
    cf = testo(nodo, "DatiAnagrafici/CodiceFiscale") or testo(nodo, "CodiceFiscale") \
        or testo(nodo, "IdentificativiFiscali/CodiceFiscale")
    sede = next((s for s in [nodo.find("Sede"), nodo.find("AltriDatiIdentificativi/Sede")] if s is not None), None)
    righe = ["  " + nome]
    if piva or cf:
        righe.append("  " + ("P.IVA " + piva if piva else "") + ("   C.F. " + cf if cf else ""))
    if sede is not None:
        righe.append("  %s %s, %s %s %s %s" % (testo(sede, "Indirizzo"), testo(sede, "NumeroCivico"), testo(sede, "CAP"),
                                               testo(sede, "Comune"), testo(sede, "Provincia"), testo(sede, "Nazione")))
    return righe


def righe_fattura(dati, compatta):
    radice = ET.fromstring(fehub.xml_fattura(dati))
    testa = next(iter(figli(radice, "FatturaElettronicaHeader")), None)
    if testa is None:
        raise fehub.Errore("il file non e' una fattura elettronica")
    t = "DatiTrasmissione/"
    righe = ["FATTURA ELETTRONICA " + radice.get("versione", ""), "",
             "Trasmittente %s%s   Progressivo %s   Formato %s   Codice destinatario %s   %s" % (
                 testo(testa, t + "IdTrasmittente/IdPaese"), testo(testa, t + "IdTrasmittente/IdCodice"),
                 testo(testa, t + "ProgressivoInvio"), testo(testa, t + "FormatoTrasmissione"),
                 testo(testa, t + "CodiceDestinatario"), testo(testa, t + "PECDestinatario")), "",
             "Cedente / prestatore:"] + soggetto(testa.find("CedentePrestatore")) + \
        ["Cessionario / committente:"] + soggetto(testa.find("CessionarioCommittente"))
    for corpo in figli(radice, "FatturaElettronicaBody"):
        d = "DatiGenerali/DatiGeneraliDocumento/"
        righe += ["", "Documento %s n. %s del %s   Divisa %s   Totale documento %s" % (
            testo(corpo, d + "TipoDocumento"), testo(corpo, d + "Numero"), testo(corpo, d + "Data"),
            testo(corpo, d + "Divisa"), testo(corpo, d + "ImportoTotaleDocumento"))]
        righe += ["Causale: " + c.text.strip() for c in corpo.findall(d + "Causale") if c.text]
        beni = corpo.findall("DatiBeniServizi")
        if not compatta:
            for linea in corpo.findall("DatiBeniServizi/DettaglioLinee"):
                righe.append("  %s  %s   q.ta %s %s  x %s = %s   IVA %s%s" % (
                    testo(linea, "NumeroLinea"), testo(linea, "Descrizione"), testo(linea, "Quantita"),
                    testo(linea, "UnitaMisura"), testo(linea, "PrezzoUnitario"), testo(linea, "PrezzoTotale"),
                    testo(linea, "AliquotaIVA"), " " + testo(linea, "Natura") if testo(linea, "Natura") else ""))
            for bene in beni:   # simplified format: one block per good or service
                if testo(bene, "Descrizione"):
                    righe.append("  %s   importo %s   IVA %s%s" % (testo(bene, "Descrizione"), testo(bene, "Importo"),
                                                               testo(bene, "DatiIVA/Imposta"), testo(bene, "DatiIVA/Aliquota")))
        for r in corpo.findall("DatiBeniServizi/DatiRiepilogo"):
            righe.append("Riepilogo IVA %s%s: imponibile %s, imposta %s" % (
                testo(r, "AliquotaIVA"), " " + testo(r, "Natura") if testo(r, "Natura") else "",
                testo(r, "ImponibileImporto"), testo(r, "Imposta")))
        for p in corpo.findall("DatiPagamento/DettaglioPagamento"):
            righe.append("Pagamento %s scadenza %s importo %s %s" % (
                testo(p, "ModalitaPagamento"), testo(p, "DataScadenzaPagamento"), testo(p, "ImportoPagamento"), testo(p, "IBAN")))
    return righe


# ---------------------------------------------------------------- a plain PDF (Helvetica, A4)

def pdf(righe):
    def stringa(s):
        s = s.encode("cp1252", "replace")
        return b"(" + s.replace(b"\\", b"\\\\").replace(b"(", b"\\(").replace(b")", b"\\)") + b")"
    spezzate = []
    for r in righe:
        spezzate += textwrap.wrap(r, 105, subsequent_indent="    ") or [""]
    pagine = [spezzate[i:i + 62] for i in range(0, len(spezzate), 62)] or [[]]
    oggetti = [b"<< /Type /Catalog /Pages 2 0 R >>", None,
               b"<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>"]
    figlie = []
    for righe_pagina in pagine:
        flusso = b"BT /F1 9 Tf 12 TL 40 800 Td " + b" ".join(stringa(r) + b" Tj T*" for r in righe_pagina) + b" ET"
        oggetti.append(b"<< /Length %d >>\nstream\n" % len(flusso) + flusso + b"\nendstream")
        oggetti.append(b"<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R >> >> "
                       b"/Contents %d 0 R >>" % len(oggetti))
        figlie.append(len(oggetti))
    oggetti[1] = b"<< /Type /Pages /Kids [" + b" ".join(b"%d 0 R" % n for n in figlie) + b"] /Count %d >>" % len(figlie)
    uscita = b"%PDF-1.4\n"
    posizioni = []
    for n, o in enumerate(oggetti, 1):
        posizioni.append(len(uscita))
        uscita += b"%d 0 obj\n" % n + o + b"\nendobj\n"
    xref = len(uscita)
    uscita += b"xref\n0 %d\n0000000000 65535 f \n" % (len(oggetti) + 1) + b"".join(b"%010d 00000 n \n" % p for p in posizioni)
    uscita += b"trailer\n<< /Size %d /Root 1 0 R >>\nstartxref\n%d\n%%%%EOF\n" % (len(oggetti) + 1, xref)
    return uscita


# ---------------------------------------------------------------- services

def xmltopdf(formato, richiesta):
    try:
        dati = base64.b64decode(richiesta.get("XMLBase64", ""))
        righe = righe_fattura(dati, formato == "compatta")
    except Exception as e:
        return "errore: %s" % e
    if richiesta.get("FileName"):
        righe.insert(1, "(" + richiesta["FileName"] + ")")
    return base64.b64encode(pdf(righe)).decode("ascii")


def fattura_inviata(id_sdi):
    """The record and file of an invoice sent through fehub, whoever the customer."""
    for codice in sorted(os.listdir(fehub.CARTELLA)) if os.path.isdir(fehub.CARTELLA) else []:
        file = fehub.percorso(codice, "inviate", "%s.json" % id_sdi)
        if re.fullmatch(r"\d+", str(id_sdi)) and os.path.isfile(file):
            record = json.load(open(file, encoding="utf-8"))
            return record, fehub.leggi(fehub.percorso(codice, "inviate", record["File"]))
    return None, None


def email(richiesta):
    record, dati = fattura_inviata(richiesta.get("IdSdiFattura", ""))
    if record is None:
        return 404, {"Esito": "errore: fattura %s non trovata" % richiesta.get("IdSdiFattura", "")}
    m = EmailMessage()
    m["From"] = "%s <cortesia@fatturab2b.it>" % richiesta.get("RagioneSocialeMittente", "")
    m["To"] = richiesta.get("EmailDestinatario", "")
    m["Subject"] = "Copia di cortesia: %s" % richiesta.get("DescrizioneFattura", "")
    m["Date"] = datetime.datetime.now().astimezone().strftime("%a, %d %b %Y %H:%M:%S %z")
    m.set_content("Gentile %s (P.IVA %s, C.F. %s),\n\nin allegato la copia di cortesia della fattura %s "
                  "emessa da %s (P.IVA %s) e trasmessa al Sistema di Interscambio con identificativo %s.\n\n%s\n"
                  % (richiesta.get("RagioneSocialeDestinatario", ""), richiesta.get("PartitaIvaDestinatario", ""),
                     richiesta.get("CodiceFiscaleDestinatario", ""), richiesta.get("DescrizioneFattura", ""),
                     richiesta.get("RagioneSocialeMittente", ""), richiesta.get("PartitaIvaMittente", ""),
                     record["IdSdi"], richiesta.get("NomeSoftware", "")))
    nome = os.path.splitext(record["NomeFileOriginaleFatturaPA"])[0]
    m.add_attachment(pdf(righe_fattura(dati, False)), maintype="application", subtype="pdf", filename=nome + ".pdf")
    cartella = os.path.join(fehub.CARTELLA, "email")
    os.makedirs(cartella, exist_ok=True)
    file = os.path.join(cartella, "%s_%s_%s.eml" % (datetime.datetime.now().strftime("%Y%m%d%H%M%S%f"), record["IdSdi"],
                                                    re.sub(r"[^\w.@-]", "_", m["To"])))
    with open(file, "wb") as f:
        f.write(bytes(m))
    return 200, {"Esito": "Inviata", "IdSdiFattura": record["IdSdi"], "File": os.path.basename(file)}


class Servizio(BaseHTTPRequestHandler):
    def do_POST(self):
        corpo = self.rfile.read(int(self.headers.get("Content-Length", 0)))
        autorizzazione = self.headers.get("Authorization", "")
        percorso = self.path.split("?")[0].rstrip("/")
        try:
            richiesta = json.loads(corpo.decode("utf-8") or "{}")
        except ValueError:
            richiesta = None
        if percorso in ("/xmltopdf/originale", "/xmltopdf/compatta"):
            if autorizzazione != "Bearer " + TOKEN:
                stato, testo_, tipo = 401, "errore: token non valido", "text/plain"
            elif richiesta is None:
                stato, testo_, tipo = 200, "errore: richiesta non valida", "text/plain"
            else:
                stato, testo_, tipo = 200, xmltopdf(percorso.rsplit("/", 1)[1], richiesta), "text/plain"
        elif percorso == "/v1/emails":
            if autorizzazione != "Secret " + SECRET:
                stato, risposta = 401, {"Esito": "errore: non autorizzato"}
            elif richiesta is None:
                stato, risposta = 400, {"Esito": "errore: richiesta non valida"}
            else:
                stato, risposta = email(richiesta)
            testo_, tipo = json.dumps(risposta), "application/json"
        else:
            stato, testo_, tipo = 404, "errore: servizio non disponibile", "text/plain"
        dati = testo_.encode("utf-8")
        self.send_response(stato)
        self.send_header("Content-Type", tipo + "; charset=utf-8")
        self.send_header("Content-Length", str(len(dati)))
        self.end_headers()
        self.wfile.write(dati)

    def log_message(self, formato, *args):
        pass


def main():
    global TOKEN, SECRET
    a = argparse.ArgumentParser(description=__doc__.split("\n")[0])
    a.add_argument("--porta", type=int, default=8766)
    a.add_argument("--cartella", default=fehub.CARTELLA)
    a.add_argument("--token", default=TOKEN)
    a.add_argument("--secret", default=SECRET)
    args = a.parse_args()
    fehub.CARTELLA = os.path.abspath(args.cartella)
    TOKEN, SECRET = args.token, args.secret
    os.makedirs(fehub.CARTELLA, exist_ok=True)
    server = ThreadingHTTPServer(("127.0.0.1", args.porta), Servizio)
    print("fatturab2b su http://127.0.0.1:%d (archivio %s)" % (args.porta, fehub.CARTELLA), flush=True)
    server.serve_forever()


if __name__ == "__main__":
    main()
