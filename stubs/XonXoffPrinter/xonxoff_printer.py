#!/usr/bin/env python3
"""Stand-in for the fiscal cash register BelneNix's counter sale (F_Banco / F_Banco_MF) drives with
the Xon/Xoff command protocol over TCP ("TCP / IP (Xon / Xoff)", default port 9100).

A local TCP listener on 127.0.0.1. BelneNix opens a connection, writes the commands of one receipt
(or one closure) as ASCII text and closes it; it reads nothing back, so nothing is sent back. The
register runs the commands it receives and keeps its own memory in --cartella
(default ~/.config/XonXoffPrinter):

  stato.json    the fiscal memory: closure number, number of the next receipt of the day, grand total
                of the day, totals per department (R) and per PLU (P), the receipts of the day
  giornale.txt  the electronic journal: each receipt, report and closure as the register prints it

Commands (as F_Banco_MF.EmissioneScontrinoXonXoff and F_Banco.ChiusuraXonXoff write them):
  "TEXT"qty*priceH<code>R|P   sale of qty at price on department (R) or PLU (P) <code>
  "TEXT"@                     description line (serial number of the line above)
  "TEXT"<amount>H3M           discount / allowance on the line above
  "CODE"@37F                  lottery code            "CODE"@39F   customer tax code
  "TEXT"@40F                  courtesy line at the foot of the receipt
  <amount>H4M                 discount on the subtotal
  <amount>H<n>T               payment of type n (1 cash, 2 cheque, 3 card, 4 generic, 5 meal
                              voucher, 6 not collected, 7 credit); received 0 = the exact total;
                              the receipt is closed when the payments cover the total
  a                           open the cash drawer
  1F 2F 3F                    daily closure (Z): all, departments, PLU; 1f 2f 3f = reports (X)
Amounts without a decimal separator are hundredths ("1250" = 12,50); quantities without one are
units. A receipt still open when the connection ends (no payment, or payments short of the total)
is voided, as the register does when the sale is abandoned.

usage: python3 stubs/XonXoffPrinter/xonxoff_printer.py [--porta 9100] [--cartella DIR]
"""
import argparse
import datetime
import json
import os
import re
import socketserver
import threading

TIPI_PAGAMENTO = {1: "CONTANTI", 2: "ASSEGNO", 3: "CARTA ELETTRONICA", 4: "PAGAMENTO GENERICO",
                  5: "BUONO PASTO", 6: "NON RISCOSSO", 7: "CREDITO"}

BLOCCO = threading.Lock()
CARTELLA = ""


def numero(testo, centesimi):
    """'12.50' / '12,50' -> 12.5; without a separator: hundredths (prices) or units (quantities)."""
    testo = testo.strip()
    if "." in testo or "," in testo:
        return float(testo.replace(",", "."))
    valore = float(testo or "0")
    return valore / 100 if centesimi else valore


def euro(valore):
    return ("%.2f" % valore).replace(".", ",")


def carica_stato():
    percorso = os.path.join(CARTELLA, "stato.json")
    if os.path.exists(percorso):
        with open(percorso, encoding="utf-8") as f:
            return json.load(f)
    return {"NumeroChiusura": 0, "ProssimoScontrino": 1, "TotaleGiornaliero": 0.0,
            "Reparti": {}, "PLU": {}, "Scontrini": [], "AperturaCassetto": 0}


def salva_stato(stato):
    percorso = os.path.join(CARTELLA, "stato.json")
    with open(percorso + ".tmp", "w", encoding="utf-8") as f:
        json.dump(stato, f, indent=1, ensure_ascii=False)
    os.replace(percorso + ".tmp", percorso)


def stampa(righe):
    with open(os.path.join(CARTELLA, "giornale.txt"), "a", encoding="utf-8") as f:
        f.write("\n".join(righe) + "\n" + "-" * 42 + "\n")


def riga(sinistra, destra):
    return sinistra[:42 - len(destra) - 1].ljust(42 - len(destra)) + destra


# One token: a quoted text with what follows it, or a bare command.
TOKEN = re.compile(r'"(?P<testo>[^"]*)"(?P<dopo>@(?:\d+F)?|-?[0-9.,]+\*[0-9.,]+H\d*[RP]?|[0-9.,]+H3M)'
                   r'|(?P<importo>[0-9.,]+)H(?P<codice>4M|\d+T)'
                   r'|(?P<chiusura>[1-3])(?P<tipo>[Ff])'
                   r'|(?P<cassetto>a)'
                   r'|(?P<spazio>\s+)')


class Scontrino:
    def __init__(self):
        self.righe = []          # [descrizione, qta, prezzo, importo, codice, "R"|"P", sconto]
        self.note = []           # description lines printed under the items
        self.cortesia = []
        self.lotteria = ""
        self.codice_fiscale = ""
        self.sconto_totale = 0.0
        self.pagamenti = []      # [tipo, importo]

    def totale(self):
        return round(sum(r[3] - r[6] for r in self.righe) - self.sconto_totale, 2)

    def pagato(self):
        return round(sum(p[1] for p in self.pagamenti), 2)


def esegui(dati, indirizzo):
    """Runs the commands of one connection and returns what the register did (for the log)."""
    fatto = []
    scontrino = None
    posizione = 0
    with BLOCCO:
        stato = carica_stato()
        while posizione < len(dati):
            m = TOKEN.match(dati, posizione)
            if not m:
                # Anything the register does not understand is skipped, byte by byte, as an
                # unknown key sequence.
                fatto.append("comando non riconosciuto: %r" % dati[posizione])
                posizione += 1
                continue
            posizione = m.end()
            if m.group("spazio"):
                continue
            if m.group("testo") is not None:
                testo, dopo = m.group("testo"), m.group("dopo")
                if scontrino is None:
                    scontrino = Scontrino()
                if dopo == "@":
                    scontrino.note.append(testo)
                elif dopo == "@37F":
                    scontrino.lotteria = testo
                elif dopo == "@39F":
                    scontrino.codice_fiscale = testo
                elif dopo == "@40F":
                    scontrino.cortesia.append(testo)
                elif dopo.endswith("H3M"):
                    if scontrino.righe:
                        scontrino.righe[-1][6] += numero(dopo[:-3], True)
                        scontrino.note.append("%s -%s" % (testo, euro(numero(dopo[:-3], True))))
                else:
                    q, resto = dopo.split("*", 1)
                    prezzo, codice = resto.split("H", 1)
                    totalizzatore = codice[-1] if codice[-1:] in ("R", "P") else "R"
                    codice = codice.rstrip("RP") or "1"
                    qta, prz = numero(q, False), numero(prezzo, True)
                    scontrino.righe.append([testo, qta, prz, round(qta * prz, 2), codice, totalizzatore, 0.0])
            elif m.group("importo") is not None:
                importo, codice = numero(m.group("importo"), True), m.group("codice")
                if scontrino is None:
                    fatto.append("%s senza scontrino aperto: ignorato" % codice)
                    continue
                if codice == "4M":
                    scontrino.sconto_totale += importo
                else:
                    tipo = int(codice[:-1])
                    if importo == 0:
                        importo = max(scontrino.totale() - scontrino.pagato(), 0.0)
                    scontrino.pagamenti.append([tipo, importo])
                    if scontrino.pagato() >= scontrino.totale() and scontrino.righe:
                        fatto.append(chiudi_scontrino(stato, scontrino))
                        scontrino = None
            elif m.group("chiusura"):
                fatto.append(chiusura(stato, int(m.group("chiusura")), m.group("tipo") == "F"))
            elif m.group("cassetto"):
                stato["AperturaCassetto"] = stato.get("AperturaCassetto", 0) + 1
                fatto.append("cassetto aperto")
        if scontrino is not None and (scontrino.righe or scontrino.pagamenti):
            stampa(["SCONTRINO ANNULLATO (%s)" % ("pagamento insufficiente" if scontrino.pagamenti
                                                 else "nessun pagamento"),
                    riga("TOTALE", euro(scontrino.totale()))])
            fatto.append("scontrino annullato")
        salva_stato(stato)
    print("%s %s: %s" % (datetime.datetime.now().strftime("%H:%M:%S"), indirizzo,
                         "; ".join(fatto) or "nessun comando"), flush=True)


def chiudi_scontrino(stato, s):
    ora = datetime.datetime.now()
    numero_scontrino = stato["ProssimoScontrino"]
    righe = ["SCONTRINO N. %04d  CHIUSURA %04d" % (numero_scontrino, stato["NumeroChiusura"] + 1),
             ora.strftime("%d/%m/%Y %H:%M")]
    note = list(s.note)
    for descrizione, qta, prezzo, importo, codice, totalizzatore, sconto in s.righe:
        if qta != 1:
            righe.append("  %s x %s" % (("%g" % qta).replace(".", ","), euro(prezzo)))
        righe.append(riga(descrizione, "%s %s%s" % (euro(importo), totalizzatore, codice)))
        chiave = "Reparti" if totalizzatore == "R" else "PLU"
        stato[chiave][codice] = round(stato[chiave].get(codice, 0.0) + importo - sconto, 2)
    righe += note
    if s.sconto_totale:
        righe.append(riga("SCONTO SU SUBTOTALE", "-" + euro(s.sconto_totale)))
    totale = s.totale()
    righe.append(riga("TOTALE EURO", euro(totale)))
    for tipo, importo in s.pagamenti:
        righe.append(riga(TIPI_PAGAMENTO.get(tipo, "PAGAMENTO %d" % tipo), euro(importo)))
    if s.pagato() > totale:
        righe.append(riga("RESTO", euro(s.pagato() - totale)))
    if s.codice_fiscale:
        righe.append("C.F./P.IVA CLIENTE: " + s.codice_fiscale)
    if s.lotteria:
        righe.append("CODICE LOTTERIA: " + s.lotteria)
    righe += s.cortesia
    stampa(righe)
    stato["TotaleGiornaliero"] = round(stato["TotaleGiornaliero"] + totale, 2)
    stato["Scontrini"].append({"Numero": numero_scontrino, "Data": ora.isoformat(timespec="seconds"),
                               "Totale": totale, "Righe": len(s.righe)})
    stato["ProssimoScontrino"] = numero_scontrino + 1
    return "scontrino %d di %s" % (numero_scontrino, euro(totale))


def chiusura(stato, tipo, azzera):
    ora = datetime.datetime.now()
    nomi = {1: "GIORNALIERO", 2: "GIORNALIERO REPARTI", 3: "GIORNALIERO PLU"}
    titolo = ("AZZERAMENTO FISCALE " if azzera else "REPORT ") + nomi[tipo]
    righe = [titolo, ora.strftime("%d/%m/%Y %H:%M")]
    if tipo in (1, 2):
        for codice, totale in sorted(stato["Reparti"].items()):
            righe.append(riga("REPARTO %s" % codice, euro(totale)))
    if tipo in (1, 3):
        for codice, totale in sorted(stato["PLU"].items()):
            righe.append(riga("PLU %s" % codice, euro(totale)))
    if tipo == 1:
        righe.append(riga("SCONTRINI", str(len(stato["Scontrini"]))))
        righe.append(riga("TOTALE GIORNALIERO", euro(stato["TotaleGiornaliero"])))
    if azzera:
        if tipo == 1:
            stato["NumeroChiusura"] += 1
            righe.insert(1, "CHIUSURA N. %04d" % stato["NumeroChiusura"])
            stato["TotaleGiornaliero"] = 0.0
            stato["Scontrini"] = []
            stato["ProssimoScontrino"] = 1
            stato["Reparti"] = {}
            stato["PLU"] = {}
        elif tipo == 2:
            stato["Reparti"] = {}
        else:
            stato["PLU"] = {}
    stampa(righe)
    return titolo.lower()


class Gestore(socketserver.StreamRequestHandler):
    def handle(self):
        self.request.settimeout(30)
        blocchi = []
        try:
            while True:
                blocco = self.request.recv(65536)
                if not blocco:
                    break
                blocchi.append(blocco)
        except OSError:
            pass
        esegui(b"".join(blocchi).decode("ascii", "replace"), self.client_address[0])


class Server(socketserver.ThreadingTCPServer):
    allow_reuse_address = True
    daemon_threads = True


def main():
    global CARTELLA
    p = argparse.ArgumentParser(description="Xon/Xoff fiscal register stand-in")
    p.add_argument("--porta", type=int, default=9100)
    p.add_argument("--cartella", default=os.path.join(os.path.expanduser("~"), ".config", "XonXoffPrinter"))
    a = p.parse_args()
    CARTELLA = a.cartella
    os.makedirs(CARTELLA, exist_ok=True)
    with Server(("127.0.0.1", a.porta), Gestore) as server:
        print("Registratore Xon/Xoff in ascolto su 127.0.0.1:%d, memoria in %s" % (a.porta, CARTELLA), flush=True)
        server.serve_forever()


if __name__ == "__main__":
    main()
