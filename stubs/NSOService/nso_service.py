#!/usr/bin/env python3
"""Stand-in for the NSO service (https://apinso.welretec.com) that 003_NSO calls.

A local HTTP JSON service on 127.0.0.1 answering the five POST calls NSO makes
(/common/get-orders, get-order-document, get-order-attachment, get-outcomes, get-status)
in the request/response shapes of 003_NSO/src/Form1.vb. It answers from the order files
kept in its own folder (--cartella, default: ordini/ beside this script):

  clienti.json                      {"<CustomerCode>": "<ServicePassword>", ...}
  <CustomerCode>/<cartella ordine>/ordine.json   the order as get-orders lists it, plus
                                    "Document": {"FileName"}  and, when there is one,
                                    "Outcome": {"OutcomeTypeCode", "OutcomeTypeRoot",
                                    "OutcomeDescription", "OutcomeDocument": {"FileName"}}
  <CustomerCode>/<cartella ordine>/<files>      the order document, the attachments named
                                    in "Attachments" [{"Id", "FileName"}], the outcome document

A wrong customer code or service password gets ResultCode 2, as the code expects.
Start: python3 stubs/NSOService/nso_service.py --porta 8085 [--cartella DIR]
"""
import argparse, base64, json, os
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer

CARTELLA = os.path.join(os.path.dirname(os.path.abspath(__file__)), "ordini")


def ordini(cliente):
    """Every order of the customer, read from its folder at each call."""
    base = os.path.join(CARTELLA, cliente)
    elenco = []
    for nome in sorted(os.listdir(base)) if os.path.isdir(base) else []:
        file = os.path.join(base, nome, "ordine.json")
        if os.path.isfile(file):
            with open(file, encoding="utf-8") as f:
                elenco.append((os.path.join(base, nome), json.load(f)))
    return elenco


def contenuto(cartella, nome):
    with open(os.path.join(cartella, nome), "rb") as f:
        return {"FileName": nome, "FileContent": base64.b64encode(f.read()).decode("ascii")}


def trova(cliente, id_ordine):
    for cartella, ordine in ordini(cliente):
        if ordine.get("Id") == id_ordine:
            return cartella, ordine
    return None, None


def errore(messaggio):
    return {"ResultCode": 2, "ResultMessage": messaggio}


def get_orders(cliente, params):
    filtro = (params or {}).get("GetByCustomerCode") or {}
    periodo = filtro.get("IssueDateRange") or {}
    dal, al = (periodo.get("Start") or "")[:10], (periodo.get("End") or "9999")[:10]
    elenco = []
    for _, ordine in ordini(cliente):
        if dal <= (ordine.get("IssueDate") or "")[:10] <= al:
            voce = {k: v for k, v in ordine.items() if k not in ("Document", "Outcome")}
            if not filtro.get("GetAttachments"):
                voce.pop("Attachments", None)
            elenco.append(voce)
    return {"ResultCode": 1, "Orders": {"GetByCustomerCode": elenco}}


def get_order_document(cliente, params):
    cartella, ordine = trova(cliente, (params or {}).get("Id"))
    if ordine is None or not ordine.get("Document"):
        return errore("Ordine non trovato")
    return {"ResultCode": 1, "Document": contenuto(cartella, ordine["Document"]["FileName"])}


def get_order_attachment(cliente, params):
    cartella, ordine = trova(cliente, (params or {}).get("OrderId"))
    if ordine is None:
        return errore("Ordine non trovato")
    return {"ResultCode": 1,
            "Documents": [contenuto(cartella, a["FileName"]) for a in ordine.get("Attachments") or []]}


def get_outcomes(cliente, params):
    params = params or {}
    cartella, ordine = trova(cliente, (params.get("Filters") or {}).get("OrderId"))
    if ordine is None:
        return errore("Ordine non trovato")
    esito = ordine.get("Outcome")
    if not esito:
        return {"ResultCode": 1, "Outcomes": None}
    esito = dict(esito)
    documento = esito.get("OutcomeDocument")
    if documento and params.get("GetOutcomeDocument"):
        esito["OutcomeDocument"] = contenuto(cartella, documento["FileName"])
    return {"ResultCode": 1, "Outcomes": esito}


def get_status(cliente, params):
    stati = {}
    for _, ordine in ordini(cliente):
        stato = ordine.get("Status") or {}
        stati.setdefault(stato.get("StatusCode"), stato)
    return {"ResultCode": 1, "Statuses": list(stati.values())}


CHIAMATE = {"/common/get-orders": get_orders, "/common/get-order-document": get_order_document,
            "/common/get-order-attachment": get_order_attachment, "/common/get-outcomes": get_outcomes,
            "/common/get-status": get_status}


class Servizio(BaseHTTPRequestHandler):
    protocol_version = "HTTP/1.1"

    def do_POST(self):
        chiamata = CHIAMATE.get(self.path.rstrip("/"))
        corpo = self.rfile.read(int(self.headers.get("Content-Length") or 0))
        if chiamata is None:
            return self.rispondi(404, {"ResultCode": 2, "ResultMessage": "Chiamata sconosciuta"})
        try:
            richiesta = json.loads(corpo.decode("utf-8"))
        except ValueError:
            return self.rispondi(400, errore("Richiesta non valida"))
        autenticazione = richiesta.get("Authentication") or {}
        cliente = autenticazione.get("CustomerCode") or ""
        with open(os.path.join(CARTELLA, "clienti.json"), encoding="utf-8") as f:
            clienti = json.load(f)
        if cliente not in clienti or clienti[cliente] != autenticazione.get("ServicePassword"):
            return self.rispondi(200, errore("Codice cliente o password servizio non validi"))
        self.rispondi(200, chiamata(cliente, richiesta.get("Params")))

    def rispondi(self, codice, dati):
        testo = json.dumps(dati).encode("utf-8")
        self.send_response(codice)
        self.send_header("Content-Type", "application/json; charset=utf-8")
        self.send_header("Content-Length", str(len(testo)))
        self.end_headers()
        self.wfile.write(testo)


if __name__ == "__main__":
    a = argparse.ArgumentParser(description="Stand-in del servizio NSO (solo 127.0.0.1)")
    a.add_argument("--porta", type=int, default=8085, help="0 = una porta libera")
    a.add_argument("--cartella", default=CARTELLA, help="cartella degli ordini")
    opzioni = a.parse_args()
    CARTELLA = os.path.abspath(opzioni.cartella)
    server = ThreadingHTTPServer(("127.0.0.1", opzioni.porta), Servizio)
    print("NSO in ascolto su http://127.0.0.1:%d" % server.server_address[1], flush=True)
    server.serve_forever()
