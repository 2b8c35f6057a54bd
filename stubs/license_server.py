#!/usr/bin/env python3
# Stand-in for the licence server that ServerClient (src/ServerClient.vb) talks to. This is a plain
# stand-in: it answers every request (any path, GET or POST) with HTTP 200 and a JSON body shaped
# like ServerClient.ApiResponse ("Status", "Data") that always refuses. It has no success path.
#
# Usage: python3 license_server.py [port]   (listens on 127.0.0.1, default port 8765; runs until
# killed)

import json
import sys
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer

REFUSAL = json.dumps(
    {"Status": "Failed", "Data": "Activation refused: this licence server accepts no keys."}
).encode("utf-8")


class RefusingHandler(BaseHTTPRequestHandler):
    def _refuse(self):
        # Read and drop any request body so the client is not left writing into a closed socket.
        length = int(self.headers.get("Content-Length") or 0)
        if length > 0:
            self.rfile.read(length)
        self.send_response(200)
        self.send_header("Content-Type", "application/json; charset=utf-8")
        self.send_header("Content-Length", str(len(REFUSAL)))
        self.end_headers()
        if self.command != "HEAD":
            self.wfile.write(REFUSAL)

    do_GET = do_POST = do_PUT = do_DELETE = do_PATCH = do_HEAD = _refuse

    def log_message(self, format, *args):
        pass


def main():
    port = int(sys.argv[1]) if len(sys.argv) > 1 else 8765
    server = ThreadingHTTPServer(("127.0.0.1", port), RefusingHandler)
    print("licence server stand-in listening on http://127.0.0.1:%d/ (refuses every request)" % port, flush=True)
    try:
        server.serve_forever()
    except KeyboardInterrupt:
        pass


if __name__ == "__main__":
    main()
