#!/usr/bin/env python3
"""Stand-in for the delivery platforms, the Mjam restaurant portal and the error-mail web
service (ServiceSMS) that TConnectSync and MjamBrowser call.

A small local HTTP server (also usable as the http_proxy for the fixed http URL in the code).
- Mail: answers the SOAP call Send with SendEmailOK = true and appends every mail it receives
  (subject and text) as one JSON line to mails.jsonl in its data folder.
- Orders: a GET under /posapi/ answers {"orders": [...]} with the JSON files queued in
  DATA_FOLDER/posapi, under /hungrylama/ a JSON array of those in DATA_FOLDER/hungrylama, under
  /appsmart/ one XML file queued in DATA_FOLDER/appsmart per call, in turn. Queued orders stay
  until they are deleted, as on the platforms.
- Mjam portal: under /mjam/, the orders page (path ending in "orders") loads the deliveries
  resource, which answers {"orders": [...]} with the JSON files queued in DATA_FOLDER/mjam, or []
  when there are none.
- Confirmations: every other POST (status messages) and every GET of order.php is appended to
  received.jsonl as {"path", "query", "body"}.
Usage: platform_server.py PORT DATA_FOLDER
"""
import glob, json, os, sys
from urllib.parse import urlsplit
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer
from xml.etree import ElementTree

DC = "http://schemas.datacontract.org/2004/07/IntraSell_Net_WebExt"
SEND_RESPONSE = ('<s:Envelope xmlns:s="http://schemas.xmlsoap.org/soap/envelope/"><s:Body>'
                 '<SendResponse xmlns="http://tempuri.org/"><SendResult xmlns:a="%s">'
                 '<a:SendEmailOK>true</a:SendEmailOK></SendResult></SendResponse></s:Body></s:Envelope>' % DC)


class Handler(BaseHTTPRequestHandler):
    def record(self, name, entry):
        with open(os.path.join(self.server.data, name), "a", encoding="utf-8") as f:
            f.write(json.dumps(entry, ensure_ascii=False) + "\n")

    def answer(self, status, body, ctype):
        data = body.encode("utf-8")
        self.send_response(status)
        self.send_header("Content-Type", ctype)
        self.send_header("Content-Length", str(len(data)))
        self.end_headers()
        self.wfile.write(data)

    def queued(self, platform, ext):
        return [open(f, encoding="utf-8").read() for f in sorted(glob.glob(os.path.join(self.server.data, platform, "*." + ext)))]

    def do_GET(self):
        url = urlsplit(self.path)
        platform = url.path.strip("/").split("/")[0]
        if url.path.endswith("order.php"):
            self.record("received.jsonl", {"path": url.path, "query": url.query, "body": ""})
            return self.answer(200, "OK", "text/plain")
        if platform == "posapi":
            return self.answer(200, '{"orders": [%s]}' % ",".join(self.queued("posapi", "json")), "application/json")
        if platform == "hungrylama":
            return self.answer(200, "[%s]" % ",".join(self.queued("hungrylama", "json")), "application/json")
        if platform == "mjam" and url.path.rstrip("/").endswith("orders"):
            return self.answer(200, '<html><body><h1>Orders</h1><script src="/api/v1/deliveries?status=ALL"></script></body></html>', "text/html")
        if platform == "mjam" and "deliveries" in url.path:
            orders = self.queued("mjam", "json")
            return self.answer(200, '{"orders": [%s]}' % ",".join(orders) if orders else "[]", "application/json")
        if platform == "appsmart":
            orders = self.queued("appsmart", "xml")
            self.server.turn += 1
            return self.answer(200, orders[self.server.turn % len(orders)] if orders else "<orders/>", "text/xml")
        self.answer(404, "unknown", "text/plain")

    def do_POST(self):
        body = self.rfile.read(int(self.headers.get("Content-Length", 0))).decode("utf-8")
        if "ServiceSMS" in self.path:
            root = ElementTree.fromstring(body)
            field = lambda n: (root.find(".//{%s}%s" % (DC, n)).text or "") if root.find(".//{%s}%s" % (DC, n)) is not None else ""
            self.record("mails.jsonl", {"subject": field("EmailBetreff"), "text": field("Nachricht")})
            return self.answer(200, SEND_RESPONSE, "text/xml; charset=utf-8")
        url = urlsplit(self.path)
        self.record("received.jsonl", {"path": url.path, "query": url.query, "body": body})
        self.answer(200, "{}", "application/json")

    def log_message(self, *args):
        pass


if __name__ == "__main__":
    server = ThreadingHTTPServer(("127.0.0.1", int(sys.argv[1])), Handler)
    server.data, server.turn = sys.argv[2], -1
    os.makedirs(server.data, exist_ok=True)
    server.serve_forever()
