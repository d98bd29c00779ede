#!/usr/bin/env python3
"""Stand-in for the push-notification API (https://api.notifiche.example/v1/notifiche) that
BelneNix calls when a service card of an external intervention is saved
(FunzioniGenerali.InviaNotificaPushApp, setting URLNotifichePush).

A local HTTP JSON service on 127.0.0.1. BelneNix POSTs to /v1/notifiche, with the header
"Authorization: Secret <key>", the body
  {"PartitaIva": "...", "IndiceSchedaAssistenza": "...", "IndiceCliente": "...",
   "DataOra": "yyyy-MM-dd HH:mm", "NomeTecnico": "..."}
and reads the answer as text. The service keeps its own store in --cartella (default:
~/.config/PushNotifiche):
  chiavi.txt        the accepted secret keys, one a line (created with "<API_SECRET>", the key
                    BelneNix sends as written, when missing)
  notifiche.json    every notification accepted, with the id it got and the time it came in
A POST with a known key and the five keys is stored, their values as sent (empty ones too: a card
with no technician sends NomeTecnico ""), and answered with
  {"Esito": "OK", "IdNotifica": <n>, "NomeTecnico": "...", "DataOra": "..."}
(the same card sent again replaces its pending notification for that technician and keeps
its id); an unknown key gets 401, a body that is not JSON or lacks a key 400. GET /v1/notifiche?NomeTecnico=...
(or PartitaIva=...) lists the stored notifications, as the technician's app reads them.
Start: python3 stubs/PushNotifiche/push_notifiche.py --porta 8090 [--cartella DIR]
"""
import argparse, datetime, json, os, threading
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer
from urllib.parse import urlparse, parse_qs

CARTELLA = os.path.expanduser("~/.config/PushNotifiche")
CAMPI = ("PartitaIva", "IndiceSchedaAssistenza", "IndiceCliente", "DataOra", "NomeTecnico")
BLOCCO = threading.Lock()


def percorso(nome):
    return os.path.join(CARTELLA, nome)


def chiavi():
    file = percorso("chiavi.txt")
    if not os.path.isfile(file):
        os.makedirs(CARTELLA, exist_ok=True)
        with open(file, "w", encoding="utf-8") as f:
            f.write("<API_SECRET>\n")
    with open(file, encoding="utf-8") as f:
        return {riga.strip() for riga in f if riga.strip()}


def leggi_notifiche():
    file = percorso("notifiche.json")
    if not os.path.isfile(file):
        return []
    with open(file, encoding="utf-8") as f:
        return json.load(f)


def scrivi_notifiche(elenco):
    os.makedirs(CARTELLA, exist_ok=True)
    temp = percorso("notifiche.json.tmp")
    with open(temp, "w", encoding="utf-8") as f:
        json.dump(elenco, f, ensure_ascii=False, indent=1)
    os.replace(temp, percorso("notifiche.json"))


def registra(dati):
    """Stores the notification; the same card for the same technician replaces the old one."""
    with BLOCCO:
        elenco = leggi_notifiche()
        vecchia = next((n for n in elenco if n["PartitaIva"] == dati["PartitaIva"]
                        and n["IndiceSchedaAssistenza"] == dati["IndiceSchedaAssistenza"]
                        and n["NomeTecnico"] == dati["NomeTecnico"]), None)
        if vecchia is not None:
            elenco.remove(vecchia)
            numero = vecchia["IdNotifica"]
        else:
            numero = max((n["IdNotifica"] for n in elenco), default=0) + 1
        nuova = {k: dati[k] for k in CAMPI}
        nuova["IdNotifica"] = numero
        nuova["Ricevuta"] = datetime.datetime.now().isoformat(timespec="seconds")
        elenco.append(nuova)
        scrivi_notifiche(elenco)
        return nuova


class Gestore(BaseHTTPRequestHandler):
    def rispondi(self, codice, oggetto):
        corpo = json.dumps(oggetto, ensure_ascii=False).encode("utf-8")
        self.send_response(codice)
        self.send_header("Content-Type", "application/json; charset=utf-8")
        self.send_header("Content-Length", str(len(corpo)))
        self.end_headers()
        self.wfile.write(corpo)

    def autorizzato(self):
        valore = self.headers.get("Authorization", "")
        return valore.startswith("Secret ") and valore[len("Secret "):].strip() in chiavi()

    def do_POST(self):
        if urlparse(self.path).path.rstrip("/") != "/v1/notifiche":
            return self.rispondi(404, {"Esito": "KO", "Errore": "risorsa sconosciuta"})
        if not self.autorizzato():
            return self.rispondi(401, {"Esito": "KO", "Errore": "chiave non valida"})
        lunghezza = int(self.headers.get("Content-Length") or 0)
        try:
            dati = json.loads(self.rfile.read(lunghezza).decode("utf-8"))
        except ValueError:
            return self.rispondi(400, {"Esito": "KO", "Errore": "corpo non JSON"})
        mancanti = [k for k in CAMPI if not isinstance(dati, dict) or k not in dati]
        if mancanti:
            return self.rispondi(400, {"Esito": "KO", "Errore": "campi mancanti: " + ", ".join(mancanti)})
        nuova = registra({k: str(dati[k]) for k in CAMPI})
        self.rispondi(200, {"Esito": "OK", "IdNotifica": nuova["IdNotifica"],
                            "NomeTecnico": nuova["NomeTecnico"], "DataOra": nuova["DataOra"]})

    def do_GET(self):
        url = urlparse(self.path)
        if url.path.rstrip("/") != "/v1/notifiche":
            return self.rispondi(404, {"Esito": "KO", "Errore": "risorsa sconosciuta"})
        if not self.autorizzato():
            return self.rispondi(401, {"Esito": "KO", "Errore": "chiave non valida"})
        filtri = {k: v[0] for k, v in parse_qs(url.query).items() if k in CAMPI}
        elenco = [n for n in leggi_notifiche() if all(n.get(k) == v for k, v in filtri.items())]
        self.rispondi(200, {"Esito": "OK", "Notifiche": elenco})

    def log_message(self, formato, *argomenti):
        pass


def main():
    global CARTELLA
    parser = argparse.ArgumentParser(description=__doc__.splitlines()[0])
    parser.add_argument("--porta", type=int, default=8090)
    parser.add_argument("--cartella", default=CARTELLA)
    argomenti = parser.parse_args()
    CARTELLA = os.path.abspath(argomenti.cartella)
    chiavi()
    ThreadingHTTPServer(("127.0.0.1", argomenti.porta), Gestore).serve_forever()


if __name__ == "__main__":
    main()
