#!/usr/bin/env python3
"""Stand-in for the error-mail web service (ServiceSMS) that TConnectSync calls.

A small local HTTP server (also usable as the http_proxy for the fixed http URL in the code).
It answers the SOAP call Send with SendEmailOK = true and appends every mail it receives
(subject and text) as one JSON line to mails.jsonl in its data folder.
Usage: platform_server.py PORT DATA_FOLDER
"""
import json, os, re, sys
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

    def do_POST(self):
        body = self.rfile.read(int(self.headers.get("Content-Length", 0))).decode("utf-8")
        if "ServiceSMS" in self.path:
            root = ElementTree.fromstring(body)
            field = lambda n: (root.find(".//{%s}%s" % (DC, n)).text or "") if root.find(".//{%s}%s" % (DC, n)) is not None else ""
            self.record("mails.jsonl", {"subject": field("EmailBetreff"), "text": field("Nachricht")})
            return self.answer(200, SEND_RESPONSE, "text/xml; charset=utf-8")
        self.answer(404, "unknown", "text/plain")

    def log_message(self, *args):
        pass


if __name__ == "__main__":
    server = ThreadingHTTPServer(("127.0.0.1", int(sys.argv[1])), Handler)
    server.data = sys.argv[2]
    os.makedirs(server.data, exist_ok=True)
    server.serve_forever()
