#!/usr/bin/env python3
"""Stand-in for the vendor's online account / registration service that 002's Class_ocean
talks to (JSON posted to the address in the setting LOA_Str_userlist). It listens on
127.0.0.1 only and refuses every request: no soft ID is ever registered, so the program
keeps its unregistered state. Usage: ocean_server.py [port]  (port 0 or none: any free port;
the address is printed on the first line); point the program's setting LOA_Str_userlist at
http://127.0.0.1:<port>/userlist.ashx
"""
import json
import sys
from http.server import BaseHTTPRequestHandler, HTTPServer


class Handler(BaseHTTPRequestHandler):
    def log_message(self, *args):
        pass

    def do_POST(self):
        body = self.rfile.read(int(self.headers.get("Content-Length") or 0))
        try:
            opertype = json.loads(body.decode("utf-8")).get("opertype", "")
        except ValueError:
            opertype = ""
        reply = json.dumps({"retval": "2", "errmsg": "软件ID未注册(%s)" % opertype},
                           ensure_ascii=False).encode("utf-8")
        self.send_response(200)
        self.send_header("Content-Type", "application/json; charset=utf-8")
        self.send_header("Content-Length", str(len(reply)))
        self.end_headers()
        self.wfile.write(reply)


if __name__ == "__main__":
    server = HTTPServer(("127.0.0.1", int(sys.argv[1]) if len(sys.argv) > 1 else 0), Handler)
    print("http://127.0.0.1:%d/userlist.ashx" % server.server_port, flush=True)
    server.serve_forever()
