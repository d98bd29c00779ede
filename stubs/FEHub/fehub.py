#!/usr/bin/env python3
"""Stand-in for the e-invoicing intermediary's SOAP services that 004_AggiornaSituazioneLocaleFE
and BelneNix call: the hub LanvaNix_Hub (https://hubfe|testfe.welretec.com/lanvanix_hub.asmx) and the
received-invoice service FatturaPassivaPA (https://fppa|testfppa.welretec.com/...FatturaPassivaPA.svc).

A local HTTP SOAP 1.1 service on 127.0.0.1 (document/literal, wrapped, in the shapes of the proxies
under 004_AggiornaSituazioneLocaleFEcomwel/src/testfe and testfppa). It tells the operations apart by
their SOAPAction, so one address serves both services whatever the path. It answers from its own
folder (--cartella, default: archivio/ beside this script):

  clienti.ini                 one section per customer code: Password=<the password the programs
                              send>, optional CodiciUfficio=<code>,<code> (offices readable in FPPA)
  <codice>/caricati/          zips uploaded with UploadFileFatturaPA
  <codice>/inviate/           invoices sent with SendElectronicInvoice: <IdSdi>.json + the file
  <codice>/esiti/             SdI notifications of the sent invoices (RicevutaConsegna, NotificaScarto,
                              NotificaMancataConsegna, NotificaEsito, NotificaDecorrenzaTermini,
                              AttestazioneTrasmissioneFattura), placed here as SdI delivers them;
                              each is tied to its invoice by IdentificativoSdI
  <codice>/ricevute/          received invoices (FatturaPA .xml, or .xml.p7m read through openssl),
                              placed here as SdI delivers them; their own notifications sit beside
                              them as <name>_<TIPO>_<n>.xml. The SdI id of each is kept in .idsdi.json,
                              its SdI date is the file's time.
  <codice>/conservazione/     documents uploaded for legal storage with SetUploadImport: one folder
                              per upload with its files and stato.json (each file is imported when it
                              is a readable FatturaPA, discarded otherwise); limits per upload from
                              clienti.ini ConservazioneMaxFile= / ConservazioneMaxKB= (default 500 / 20480)

Operations: hub CheckClienteFatturaPA, GetNomeFileZipFatturaPA, UploadFileFatturaPA,
SendElectronicInvoice, GetElectronicInvoices, GetFileElectronicInvoice, GetFileElectronicInvoiceOutcome;
FPPA GetAutorizzazioni, GetFattureParam, GetFattura, GetFatturaDisinbustata, GetEsito, GetUploadLimits,
SetUploadImport, GetStateImport.
A wrong customer code or password: CheckClienteFatturaPA answers with the reason instead of "0",
the Auth operations with ResultCode Failure, the others with a SOAP fault.
Start: python3 stubs/FEHub/fehub.py --porta 8765 [--cartella DIR]
"""
import argparse, base64, configparser, datetime, io, json, os, re, subprocess, threading, uuid, zipfile
import xml.etree.ElementTree as ET
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer
from xml.sax.saxutils import escape

CARTELLA = os.path.join(os.path.dirname(os.path.abspath(__file__)), "archivio")
HUB = "http://tempuri.org/"
FPPA = "http://www.zalvovo.it/FatturaPassivaPA/V1.0"
DTO = "http://zalvovo.it/FatturaPassivaPA/DTO/V1.0"
ARRAYS = "http://schemas.microsoft.com/2003/10/Serialization/Arrays"
WCFDTO = "http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO"
BLOCCO = threading.Lock()

# SdI notification (root element) -> SdiTipoNotificaAR and the message of the hub
NOTIFICHE = {"RicevutaConsegna": ("RC", "Ricevuta di consegna."),
             "NotificaScarto": ("NS", "Notifica di scarto."),
             "NotificaMancataConsegna": ("MC", "Mancata consegna."),
             "NotificaDecorrenzaTermini": ("DT", "Decorrenza termini."),
             "AttestazioneTrasmissioneFattura": ("AT", "Attestazione di avvenuta trasmissione con impossibilita' di recapito.")}
ESITO_COMMITTENTE = {"EC01": ("NE_ACCETTAZIONE", "Notifica di esito Accettazione."),
                     "EC02": ("NE_RIFIUTO", "Notifica di esito Rifiuto.")}
ESITO_RICEVUTA = re.compile(r"^(?P<base>.+)_(?P<tipo>RC|NS|MC|NE|MT|EC|SE|DT|AT)_\w+\.xml$", re.I)


class Errore(Exception):
    pass


# ---------------------------------------------------------------- store

def percorso(*parti):
    return os.path.join(CARTELLA, *parti)


def clienti():
    ini = configparser.ConfigParser(interpolation=None)
    ini.optionxform = str
    ini.read(percorso("clienti.ini"), encoding="utf-8")
    return ini


def verifica(codice, password):
    """The reason the credentials are refused, or "" when they are right."""
    ini = clienti()
    if not codice or not ini.has_section(codice):
        return "Codice cliente non riconosciuto"
    if password != ini.get(codice, "Password", fallback=None):
        return "Password servizi errata"
    return ""


def contatore(nome, inizio):
    with BLOCCO:
        file = percorso(nome)
        valore = int(open(file).read()) + 1 if os.path.isfile(file) else inizio
        with open(file, "w") as f:
            f.write(str(valore))
        return valore


def xml_fattura(dati):
    """The content of a FatturaPA file (.xml, also with a UTF-8 byte-order mark, or .p7m through openssl)."""
    if dati.removeprefix(b"\xef\xbb\xbf").lstrip()[:1] == b"<":
        return dati
    r = subprocess.run(["openssl", "smime", "-verify", "-noverify", "-inform", "DER"], input=dati, capture_output=True)
    if r.returncode != 0:
        raise Errore("File firmato non leggibile")
    return r.stdout


def testo(nodo, percorso_):
    """Text of the first element along the path of local names (namespaces ignored)."""
    for nome in percorso_.split("/"):
        if nodo is None:
            return ""
        nodo = next((f for f in nodo if f.tag.split("}")[-1] == nome), None)
    return (nodo.text or "").strip() if nodo is not None else ""


def figli(nodo, nome):
    return [f for f in nodo if f.tag.split("}")[-1] == nome]


def anagrafica(nodo):
    den = testo(nodo, "DatiAnagrafici/Anagrafica/Denominazione")
    return den or (testo(nodo, "DatiAnagrafici/Anagrafica/Nome") + " " + testo(nodo, "DatiAnagrafici/Anagrafica/Cognome")).strip()


def leggi_fattura(dati):
    radice = ET.fromstring(xml_fattura(dati))
    testa = next(iter(figli(radice, "FatturaElettronicaHeader")), None)
    if testa is None:
        raise Errore("Il file non e' una FatturaPA")
    cedente = next(iter(figli(testa, "CedentePrestatore")), None)
    cessionario = next(iter(figli(testa, "CessionarioCommittente")), None)
    corpi = [{"Numero": testo(c, "DatiGenerali/DatiGeneraliDocumento/Numero"),
              "Data": testo(c, "DatiGenerali/DatiGeneraliDocumento/Data"),
              "TipoDocumento": testo(c, "DatiGenerali/DatiGeneraliDocumento/TipoDocumento")}
             for c in figli(radice, "FatturaElettronicaBody")]
    return {"ProgressivoInvio": testo(testa, "DatiTrasmissione/ProgressivoInvio"),
            "FormatoTrasmissione": testo(testa, "DatiTrasmissione/FormatoTrasmissione"),
            "CodiceDestinatario": testo(testa, "DatiTrasmissione/CodiceDestinatario"),
            "PartitaIvaCedente": testo(cedente, "DatiAnagrafici/IdFiscaleIVA/IdCodice"),
            "CodiceFiscaleCedente": testo(cedente, "DatiAnagrafici/CodiceFiscale"),
            "Cedente": anagrafica(cedente) if cedente is not None else "",
            "PartitaIvaCessionario": testo(cessionario, "DatiAnagrafici/IdFiscaleIVA/IdCodice"),
            "CodiceFiscaleCessionario": testo(cessionario, "DatiAnagrafici/CodiceFiscale"),
            "Cessionario": anagrafica(cessionario) if cessionario is not None else "",
            "Corpi": corpi}


def inviate(codice):
    cartella = percorso(codice, "inviate")
    elenco = []
    for nome in sorted(os.listdir(cartella)) if os.path.isdir(cartella) else []:
        if nome.endswith(".json"):
            with open(os.path.join(cartella, nome), encoding="utf-8") as f:
                elenco.append(json.load(f))
    return elenco


def esiti(codice):
    """The notifications of the sent invoices: IdSdi -> list, oldest first."""
    cartella = percorso(codice, "esiti")
    per_fattura = {}
    nomi = [n for n in os.listdir(cartella) if n.lower().endswith(".xml")] if os.path.isdir(cartella) else []
    for nome in sorted(nomi, key=lambda n: (os.path.getmtime(os.path.join(cartella, n)), n)):
        file = os.path.join(cartella, nome)
        radice = ET.parse(file).getroot()
        tipo = radice.tag.split("}")[-1]
        if tipo == "NotificaEsito":
            codice_esito = testo(radice, "EsitoCommittente/Esito")
            if codice_esito not in ESITO_COMMITTENTE:
                continue
            sigla, messaggio = ESITO_COMMITTENTE[codice_esito]
        elif tipo in NOTIFICHE:
            sigla, messaggio = NOTIFICHE[tipo]
        else:
            continue
        id_sdi = testo(radice, "IdentificativoSdI")
        data = datetime.datetime.fromtimestamp(os.path.getmtime(file))
        per_fattura.setdefault(id_sdi, []).append({"IdEsito": nome, "Tipo": sigla, "Messaggio": messaggio, "Data": data})
    return per_fattura


def ricevute(codice):
    """The received invoices in the customer's folder, each with its SdI id (kept) and date (file time)."""
    cartella = percorso(codice, "ricevute")
    if not os.path.isdir(cartella):
        return []
    with BLOCCO:
        indice_file = os.path.join(cartella, ".idsdi.json")
        indice = json.load(open(indice_file, encoding="utf-8")) if os.path.isfile(indice_file) else {}
        nomi = sorted(n for n in os.listdir(cartella)
                      if re.search(r"\.xml(\.p7m)?$", n, re.I) and not ESITO_RICEVUTA.match(n))
        for nome in nomi:
            if nome not in indice:
                file = percorso("contatore_ricevute")
                valore = int(open(file).read()) + 1 if os.path.isfile(file) else 5000001
                open(file, "w").write(str(valore))
                indice[nome] = valore
        with open(indice_file, "w", encoding="utf-8") as f:
            json.dump(indice, f)
    elenco = []
    for nome in nomi:
        file = os.path.join(cartella, nome)
        base = re.sub(r"\.xml(\.p7m)?$", "", nome, flags=re.I)
        notifiche = sorted(n for n in os.listdir(cartella)
                           if ESITO_RICEVUTA.match(n) and ESITO_RICEVUTA.match(n).group("base") == base)
        elenco.append({"IdSdi": indice[nome], "NomeFile": nome, "File": file, "Notifiche": notifiche,
                       "DataSdi": datetime.datetime.fromtimestamp(os.path.getmtime(file))})
    return elenco


def leggi(file):
    with open(file, "rb") as f:
        return f.read()


# ---------------------------------------------------------------- SOAP

def data_xml(d):
    return d.strftime("%Y-%m-%dT%H:%M:%S")


def data_richiesta(testo_):
    """An xs:dateTime of a request, or None."""
    if not testo_:
        return None
    return datetime.datetime.fromisoformat(testo_[:19])


def el(nome, valore, prefisso=""):
    """One element; None leaves it out."""
    if valore is None:
        return ""
    if isinstance(valore, bytes):
        valore = base64.b64encode(valore).decode("ascii")
    elif isinstance(valore, datetime.datetime):
        valore = data_xml(valore)
    elif isinstance(valore, bool):
        valore = "true" if valore else "false"
    return "<%s%s>%s</%s%s>" % (prefisso, nome, escape(str(valore)), prefisso, nome)


def busta(corpo):
    return ('<?xml version="1.0" encoding="utf-8"?>'
            '<soap:Envelope xmlns:soap="http://schemas.xmlsoap.org/soap/envelope/" '
            'xmlns:xsi="http://www.w3.org/2001/XMLSchema-instance" xmlns:xsd="http://www.w3.org/2001/XMLSchema">'
            "<soap:Body>%s</soap:Body></soap:Envelope>" % corpo)


def risposta_hub(operazione, risultato):
    return busta('<%sResponse xmlns="%s"><%sResult>%s</%sResult></%sResponse>'
                 % (operazione, HUB, operazione, risultato, operazione, operazione))


def risposta_fppa(operazione, risultato):
    return busta('<%sResponse xmlns="%s"><%sResult xmlns:a="%s" xmlns:b="%s" xmlns:c="%s">%s</%sResult></%sResponse>'
                 % (operazione, FPPA, operazione, DTO, ARRAYS, WCFDTO, risultato, operazione, operazione))


def fallito(messaggio, elenco=False):
    """A StandardResponse (or, with elenco, a StandardListResponse) with ResultCode Failure."""
    return el("ResultCode", "Failure") + el("ResultMessage", messaggio if not elenco else None) + \
        ("<ResultMessage>%s</ResultMessage>" % el("string", messaggio) if elenco else "")


def auth(parametri):
    """Customer code and password of a paramAuth (hub) element."""
    a = parametri.get("paramAuth")
    return testo(a, "CustomerCode"), base64.b64decode(testo(a, "Password") or "").decode("latin-1")


def credenziali(parametri):
    return testo_di(parametri, "codiceCliente"), base64.b64decode(testo_di(parametri, "passwordServizi") or "").decode("latin-1")


def testo_di(parametri, nome):
    nodo = parametri.get(nome)
    return (nodo.text or "").strip() if nodo is not None else ""


# ------------------------------------------------- hub (LanvaNix_Hub)

def CheckClienteFatturaPA(p):
    return verifica(*credenziali(p)) or "0"


def GetNomeFileZipFatturaPA(p):
    codice, password = credenziali(p)
    motivo = verifica(codice, password)
    if motivo:
        return motivo
    numero = contatore("contatore_zip", 1)
    cifre = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ"
    progressivo = ""
    for _ in range(5):
        numero, resto = divmod(numero, 36)
        progressivo = cifre[resto] + progressivo
    return "IT%s_%s.zip" % (re.sub(r"[^A-Za-z0-9]", "", codice)[:16], progressivo)


def UploadFileFatturaPA(p):
    codice, password = credenziali(p)
    motivo = verifica(codice, password)
    if motivo:
        return motivo
    nome = os.path.basename(testo_di(p, "nomeFile"))
    if not nome:
        return "Nome file mancante"
    dati = base64.b64decode(testo_di(p, "buffer") or "")
    cartella = percorso(codice, "caricati")
    os.makedirs(cartella, exist_ok=True)
    file = os.path.join(cartella, nome)
    offset = int(testo_di(p, "offset") or 0)
    with open(file, "r+b" if offset and os.path.isfile(file) else "wb") as f:
        f.seek(offset)
        f.write(dati)
    return "File caricato: " + nome


def SendElectronicInvoice(p):
    codice, password = auth(p)
    motivo = verifica(codice, password)
    if motivo:
        return fallito(motivo, True)
    invio = p.get("paramInvoice")
    nome_zip = os.path.basename(testo(invio, "Filename"))
    file_zip = percorso(codice, "caricati", nome_zip)
    if not nome_zip or not os.path.isfile(file_zip):
        return fallito("File %s non caricato" % nome_zip, True)
    with zipfile.ZipFile(file_zip) as z:
        documenti = [(n, z.read(n)) for n in z.namelist() if re.search(r"\.xml(\.p7m)?$", n, re.I)]
    if not documenti:
        return fallito("Nessuna fattura nel file %s" % nome_zip, True)
    try:
        letti = [(os.path.basename(n), d, leggi_fattura(d)) for n, d in documenti]
    except (Errore, ET.ParseError) as e:
        return fallito("Fattura non valida: %s" % e, True)
    cartella = percorso(codice, "inviate")
    os.makedirs(cartella, exist_ok=True)
    adesso = datetime.datetime.now().replace(microsecond=0)
    primo = None
    for nome, dati, f in letti:
        id_sdi = contatore("contatore_sdi", 1000001)
        primo = primo or id_sdi
        with open(os.path.join(cartella, "%d_%s" % (id_sdi, nome)), "wb") as out:
            out.write(dati)
        corpo = f["Corpi"][0] if f["Corpi"] else {}
        record = {"Id": uuid.uuid4().hex, "IdSdi": id_sdi, "DataRicezioneSdi": data_xml(adesso),
                  "NomeFileOriginaleZip": nome_zip, "NomeFileOriginaleFatturaPA": nome,
                  "File": "%d_%s" % (id_sdi, nome), "ProgressivoInvio": f["ProgressivoInvio"],
                  "FormatoTrasmissione": f["FormatoTrasmissione"], "CodiceDestinatario": f["CodiceDestinatario"],
                  "AnagraficaDestinatario": f["Cessionario"], "PartitaIvaDestinatario": f["PartitaIvaCessionario"],
                  "CodiceFiscaleDestinatario": f["CodiceFiscaleCessionario"],
                  "PartitaIvaPrestatore": f["PartitaIvaCedente"], "CodiceFiscalePrestatore": f["CodiceFiscaleCedente"],
                  "DenominazionePrestatore": f["Cedente"], "NumeroFattura": corpo.get("Numero", ""),
                  "DataFattura": corpo.get("Data", ""), "TipoDocumento": corpo.get("TipoDocumento", ""),
                  "ToSign": testo(invio, "ToSign") == "true", "InvioIdUtente": testo(invio, "paramInfo/IdUser"),
                  "InvioCodiceFiscale": testo(invio, "paramInfo/FiscalCode"),
                  "InvioApplicatione": testo(invio, "paramInfo/Application")}
        with open(os.path.join(cartella, "%d.json" % id_sdi), "w", encoding="utf-8") as out:
            json.dump(record, out, indent=1)
    return el("ResultCode", "Success") + el("IdSdi", primo) + el("DateSdi", adesso) + el("StatusEmail", "NonInviata")


def fattura_inviata(r, notifiche):
    ultimo = notifiche[-1] if notifiche else None
    campi = [("Id", r["Id"]), ("IdSdi", r["IdSdi"]), ("DataRicezioneSdi", r["DataRicezioneSdi"]),
             ("NomeFileOriginaleZip", r["NomeFileOriginaleZip"]),
             ("NomeFileOriginaleFatturaPA", r["NomeFileOriginaleFatturaPA"]),
             ("ProgressivoInvio", r["ProgressivoInvio"]), ("FormatoTrasmissione", r["FormatoTrasmissione"]),
             ("CodiceDestinatario", r["CodiceDestinatario"]), ("AnagraficaDestinatario", r["AnagraficaDestinatario"]),
             ("PartitaIvaDestinatario", r["PartitaIvaDestinatario"]),
             ("CodiceFiscaleDestinatario", r["CodiceFiscaleDestinatario"]),
             ("PartitaIvaPrestatore", r["PartitaIvaPrestatore"]), ("CodiceFiscalePrestatore", r["CodiceFiscalePrestatore"]),
             ("DenominazionePrestatore", r["DenominazionePrestatore"]), ("NumeroFattura", r["NumeroFattura"]),
             ("DataFattura", r["DataFattura"]), ("Date", r["DataRicezioneSdi"])]
    if ultimo:
        campi += [("IdEsito", ultimo["IdEsito"]), ("DataEsito", ultimo["Data"]), ("MessaggioEsito", ultimo["Messaggio"]),
                  ("NomeFileEsito", ultimo["IdEsito"])]
    campi += [("TipoMessaggioEsito", ultimo["Tipo"] if ultimo else "NONE"), ("TipoDocumento", r["TipoDocumento"])]
    return "<ElectronicInvoice>%s</ElectronicInvoice>" % "".join(el(n, v) for n, v in campi)


def GetElectronicInvoices(p):
    codice, password = auth(p)
    motivo = verifica(codice, password)
    if motivo:
        return fallito(motivo)
    filtro = p.get("paramFilter")
    dal, al = data_richiesta(testo(filtro, "DateStart")), data_richiesta(testo(filtro, "DateEnd"))
    id_sdi, nome = testo(filtro, "IdSdi"), testo(filtro, "FilenameInvoice")
    notifiche = esiti(codice)
    righe = []
    for r in inviate(codice):
        data = datetime.datetime.fromisoformat(r["DataRicezioneSdi"])
        if (dal and data < dal) or (al and data > al) or (id_sdi and str(r["IdSdi"]) != id_sdi) \
                or (nome and r["NomeFileOriginaleFatturaPA"] != nome):
            continue
        righe.append(fattura_inviata(r, notifiche.get(str(r["IdSdi"]), [])))
    return el("ResultCode", "Success") + "<ElectronicInvoices>%s</ElectronicInvoices>" % "".join(righe)


def GetFileElectronicInvoice(p):
    codice, password = auth(p)
    motivo = verifica(codice, password)
    if motivo:
        return fallito(motivo)
    richiesta = p.get("paramFileInvoice")
    id_fattura, id_sdi = testo(richiesta, "IdInvoice"), testo(richiesta, "IdSdi")
    for r in inviate(codice):
        if (id_fattura and r["Id"] == id_fattura) or (id_sdi and str(r["IdSdi"]) == id_sdi):
            dati = leggi(percorso(codice, "inviate", r["File"]))
            if testo(richiesta, "ExtractionP7M") == "true":
                dati = xml_fattura(dati)
            return el("ResultCode", "Success") + el("File", dati) + el("Filename", r["NomeFileOriginaleFatturaPA"])
    return fallito("Fattura non trovata")


def GetFileElectronicInvoiceOutcome(p):
    codice, password = auth(p)
    motivo = verifica(codice, password)
    if motivo:
        return fallito(motivo)
    nome = os.path.basename(testo(p.get("paramFileOutcome"), "IdOutcome"))
    file = percorso(codice, "esiti", nome)
    if not nome or not os.path.isfile(file):
        return fallito("Esito non trovato")
    return el("ResultCode", "Success") + el("File", leggi(file)) + el("Filename", nome)


# ------------------------------------------------- FatturaPassivaPA

def cliente_fppa(p):
    codice, password = credenziali(p)
    motivo = verifica(codice, password)
    if motivo:
        raise Errore(motivo)
    return codice


def GetAutorizzazioni(p):
    codice = cliente_fppa(p)
    uffici = [c.strip() for c in clienti().get(codice, "CodiciUfficio", fallback="").split(",") if c.strip()]
    return ("<a:CodiciIpaAutorizzatiLettura>%s</a:CodiciIpaAutorizzatiLettura>"
            "<a:CodiciIpaAutorizzatiScrittura>%s</a:CodiciIpaAutorizzatiScrittura>"
            % ("".join(el("string", u, "b:") for u in uffici), "".join(el("string", u, "b:") for u in uffici)))


STATO_ESITI = {"EC01": "Accettata", "EC02": "Rifiutata", "SE": "ScartoEsito", "DT": "DecorrenzaTermini"}


def dati_fattura(r):
    f = leggi_fattura(leggi(r["File"]))
    stato = "NessunEsito"
    esiti_ = []
    for n in r["Notifiche"]:
        tipo = ESITO_RICEVUTA.match(n).group("tipo").upper()
        file = os.path.join(os.path.dirname(r["File"]), n)
        if tipo == "EC":
            stato = STATO_ESITI.get(testo(ET.parse(file).getroot(), "Esito"), stato)
        elif tipo in STATO_ESITI:
            stato = STATO_ESITI[tipo]
        esiti_.append("<a:EsitoFattura>%s</a:EsitoFattura>" % "".join(
            [el("DataEsito", datetime.datetime.fromtimestamp(os.path.getmtime(file)).replace(microsecond=0), "a:"),
             el("IdEsito", n, "a:"), el("NomeFile", n, "a:"), el("TipoEsito", tipo, "a:")]))
    corpi = "".join("<a:CorpoFattura>%s</a:CorpoFattura>" % "".join(
        [el("DataFattura", c["Data"] + "T00:00:00" if c["Data"] else None, "a:"), el("NumeroFattura", c["Numero"], "a:"),
         el("TipoDocumento", c["TipoDocumento"], "a:")]) for c in f["Corpi"])
    return "".join([el("CodiceFiscaleMittente", f["CodiceFiscaleCedente"], "a:"),
                    el("CodiceUfficio", f["CodiceDestinatario"], "a:"),
                    el("DataSdi", r["DataSdi"].replace(microsecond=0), "a:"),
                    el("Formato", f["FormatoTrasmissione"], "a:"),
                    el("IdDocumento", re.sub(r"\.xml(\.p7m)?$", "", r["NomeFile"], flags=re.I), "a:"),
                    el("IdSdi", r["IdSdi"], "a:"),
                    "<a:ListaCorpiFattura>%s</a:ListaCorpiFattura>" % corpi,
                    "<a:ListaEsitiFattura>%s</a:ListaEsitiFattura>" % "".join(esiti_),
                    el("MittenteFattura", f["Cedente"], "a:"), el("NomeFile", r["NomeFile"], "a:"),
                    el("PartitaIvaMittente", f["PartitaIvaCedente"], "a:"), el("StatoEsiti", stato, "a:")])


def ricevuta(codice, p):
    id_sdi = testo_di(p, "idSdi")
    for r in ricevute(codice):
        if str(r["IdSdi"]) == id_sdi:
            return r
    raise Errore("Fattura %s non trovata" % id_sdi)


def GetFattureParam(p):
    codice = cliente_fppa(p)
    richiesta = p.get("request")
    dal, al = data_richiesta(testo(richiesta, "DataInizio")), data_richiesta(testo(richiesta, "DataFine"))
    ufficio = testo_di(p, "codiceUfficio")
    righe = []
    for r in ricevute(codice):
        if (dal and r["DataSdi"] < dal) or (al and r["DataSdi"] > al):
            continue
        if ufficio and leggi_fattura(leggi(r["File"]))["CodiceDestinatario"] != ufficio:
            continue
        righe.append("<a:DatiFattura>%s</a:DatiFattura>" % dati_fattura(r))
    return "".join(righe)


def GetFattura(p):
    r = ricevuta(cliente_fppa(p), p)
    return "<a:DatiFattura>%s</a:DatiFattura>%s" % (dati_fattura(r), el("FileFattura", leggi(r["File"]), "a:"))


def GetFatturaDisinbustata(p):
    r = ricevuta(cliente_fppa(p), p)
    return "<a:DatiFattura>%s</a:DatiFattura>%s" % (dati_fattura(r), el("FileFattura", xml_fattura(leggi(r["File"])), "a:"))


def GetEsito(p):
    r = ricevuta(cliente_fppa(p), p)
    nome = os.path.basename(testo_di(p, "idEsito"))
    if nome not in r["Notifiche"]:
        raise Errore("Esito %s non trovato" % nome)
    return base64.b64encode(leggi(os.path.join(os.path.dirname(r["File"]), nome))).decode("ascii")


def limiti_conservazione(codice):
    ini = clienti()
    return (ini.getint(codice, "ConservazioneMaxFile", fallback=500),
            ini.getint(codice, "ConservazioneMaxKB", fallback=20480))


def GetUploadLimits(p):
    massimo_file, massimo_kb = limiti_conservazione(cliente_fppa(p))
    return el("MaxFilesCount", massimo_file, "c:") + el("MaxZipSizeKB", massimo_kb, "c:")


def SetUploadImport(p):
    """Stores the zip's documents as one upload; each is imported if it is a readable FatturaPA."""
    codice = cliente_fppa(p)
    massimo_file, massimo_kb = limiti_conservazione(codice)
    dati = base64.b64decode(testo_di(p, "zipFile") or "")
    id_caricamento = uuid.uuid4().hex
    adesso = datetime.datetime.now().replace(microsecond=0)
    stato = {"UploadId": id_caricamento, "Errore": "", "File": []}
    try:
        z = zipfile.ZipFile(io.BytesIO(dati))
        nomi = [n for n in z.namelist() if not n.endswith("/")]
    except zipfile.BadZipFile:
        z, nomi = None, []
        stato["Errore"] = "Il file caricato non e' un archivio zip"
    if z is not None and len(nomi) > massimo_file:
        stato["Errore"] = "Troppi documenti nel pacchetto (massimo %d)" % massimo_file
    elif z is not None and len(dati) > massimo_kb * 1024:
        stato["Errore"] = "Pacchetto troppo grande (massimo %d KB)" % massimo_kb
    cartella = percorso(codice, "conservazione", id_caricamento)
    os.makedirs(cartella, exist_ok=True)
    for nome in ([] if stato["Errore"] else nomi):
        contenuto = z.read(nome)
        nome = os.path.basename(nome)
        with open(os.path.join(cartella, nome), "wb") as f:
            f.write(contenuto)
        voce = {"Nome": nome, "Caricato": data_xml(adesso), "Importato": None, "Esito": "Scartato", "Errore": ""}
        try:
            letta = leggi_fattura(contenuto)
            corpo = letta["Corpi"][0] if letta["Corpi"] else {}
            voce.update(Esito="Importato", Importato=data_xml(adesso),
                        Descrizione="%s n. %s del %s" % (corpo.get("TipoDocumento", ""), corpo.get("Numero", ""), corpo.get("Data", "")))
        except (Errore, ET.ParseError) as e:
            voce["Errore"] = "Documento non valido: %s" % e
        stato["File"].append(voce)
    with open(os.path.join(cartella, "stato.json"), "w", encoding="utf-8") as f:
        json.dump(stato, f, indent=1)
    return caricamento(stato)


def esito_caricamento(stato):
    """An upload is Scartato when none of its documents was imported."""
    importati = sum(1 for v in stato["File"] if v["Esito"] == "Importato")
    return importati, ("Importato" if importati and not stato["Errore"] else "Scartato")


def caricamento(stato, prefisso="c:"):
    """A PassiveInvoiceUploadResponse."""
    importati, esito = esito_caricamento(stato)
    documenti = "".join("<c:PassiveInvoiceUploadDto>%s</c:PassiveInvoiceUploadDto>" % "".join(
        [el("EndImportDate", v["Importato"], "c:"), el("ErrorMessage", v["Errore"] or None, "c:"),
         el("InvoiceFileName", v["Nome"], "c:"), el("OutCome", v["Esito"], "c:"),
         el("OutComeDescription", v.get("Descrizione"), "c:"), el("StartUploadDate", v["Caricato"], "c:")])
        for v in stato["File"])
    return "".join([el("ErrorMessage", stato["Errore"] or None, prefisso), "<c:FileData>%s</c:FileData>" % documenti,
                    el("OutCome", esito, prefisso),
                    el("OutComeDescription", "%d di %d documenti importati" % (importati, len(stato["File"])), prefisso),
                    el("UploadId", stato["UploadId"], prefisso)])


def GetStateImport(p):
    codice, password = testo_di(p, "customerCode"), base64.b64decode(testo_di(p, "servicePassword") or "").decode("latin-1")
    motivo = verifica(codice, password)
    if motivo:
        raise Errore(motivo)
    id_caricamento = testo_di(p, "uploadId")
    stati = [(f.text or "").strip() for f in (p.get("statesToInclude") or [])]
    cartella = percorso(codice, "conservazione")
    elenco = []
    for nome in os.listdir(cartella) if os.path.isdir(cartella) else []:
        file = os.path.join(cartella, nome, "stato.json")
        if os.path.isfile(file) and (not id_caricamento or nome == id_caricamento):
            elenco.append((os.path.getmtime(file), json.load(open(file, encoding="utf-8"))))
    righe = []
    for _, stato in sorted(elenco, key=lambda x: x[0], reverse=True):
        if stati and esito_caricamento(stato)[1] not in stati:
            continue
        righe.append("<c:PassiveInvoiceUploadResponse>%s</c:PassiveInvoiceUploadResponse>" % caricamento(stato))
    return "".join(righe)


OPERAZIONI_HUB = {f.__name__: f for f in (CheckClienteFatturaPA, GetNomeFileZipFatturaPA, UploadFileFatturaPA,
                                          SendElectronicInvoice, GetElectronicInvoices, GetFileElectronicInvoice,
                                          GetFileElectronicInvoiceOutcome)}
SOLO_TESTO = ("CheckClienteFatturaPA", "GetNomeFileZipFatturaPA", "UploadFileFatturaPA")   # they return a string
OPERAZIONI_FPPA = {f.__name__: f for f in (GetAutorizzazioni, GetFattureParam, GetFattura, GetFatturaDisinbustata, GetEsito,
                                            GetUploadLimits, SetUploadImport, GetStateImport)}


class Servizio(BaseHTTPRequestHandler):
    def do_POST(self):
        azione = self.headers.get("SOAPAction", "").strip('"')
        operazione = azione.rsplit("/", 1)[-1]
        corpo = self.rfile.read(int(self.headers.get("Content-Length", 0)))
        try:
            body = next(f for f in ET.fromstring(corpo) if f.tag.endswith("}Body"))
            parametri = {f.tag.split("}")[-1]: f for f in list(body)[0]}
            if azione.startswith(HUB) and operazione in OPERAZIONI_HUB:
                risultato = OPERAZIONI_HUB[operazione](parametri)
                if operazione in SOLO_TESTO:
                    risultato = escape(risultato)
                testo_ = risposta_hub(operazione, risultato)
            elif azione.startswith(FPPA + "/") and operazione in OPERAZIONI_FPPA:
                testo_ = risposta_fppa(operazione, OPERAZIONI_FPPA[operazione](parametri))
            else:
                raise Errore("Operazione non disponibile: %s" % azione)
            stato = 200
        except Exception as e:
            stato = 500
            testo_ = busta("<soap:Fault><faultcode>soap:Server</faultcode><faultstring>%s</faultstring><detail/></soap:Fault>"
                           % escape(str(e)))
        dati = testo_.encode("utf-8")
        self.send_response(stato)
        self.send_header("Content-Type", "text/xml; charset=utf-8")
        self.send_header("Content-Length", str(len(dati)))
        self.end_headers()
        self.wfile.write(dati)

    def log_message(self, formato, *args):
        pass


def main():
    global CARTELLA
    a = argparse.ArgumentParser(description=__doc__.split("\n")[0])
    a.add_argument("--porta", type=int, default=8765)
    a.add_argument("--cartella", default=CARTELLA)
    args = a.parse_args()
    CARTELLA = os.path.abspath(args.cartella)
    os.makedirs(CARTELLA, exist_ok=True)
    server = ThreadingHTTPServer(("127.0.0.1", args.porta), Servizio)
    print("FEHub su http://127.0.0.1:%d (archivio %s)" % (args.porta, CARTELLA), flush=True)
    server.serve_forever()


if __name__ == "__main__":
    main()
