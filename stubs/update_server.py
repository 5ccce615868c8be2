#!/usr/bin/env python3
"""Stand-in for the maker's update server, for the program's 检查更新 (check for updates).

Usage: update_server.py FOLDER [PORT]
For product id N, FOLDER/N/version holds the latest version (such as 0.2) and FOLDER/N/release the
bytes of that release. GET /product/soft/GetVersion.asp?Id=N answers the version followed by CR LF,
GET /download.asp?id=N answers the release; anything else answers 404. The program reaches it as
its HTTP proxy (http_proxy=http://127.0.0.1:PORT), so a request line may hold the whole URL.
It listens on 127.0.0.1 and prints the port it took (PORT 0, the default, takes a free one).
"""
import http.server
import os
import sys
import urllib.parse

FILES = {"/product/soft/GetVersion.asp": "version", "/download.asp": "release"}


class Handler(http.server.BaseHTTPRequestHandler):
    def do_GET(self):
        url = urllib.parse.urlsplit(self.path)
        query = {key.lower(): value for key, value in urllib.parse.parse_qsl(url.query)}
        product = query.get("id", "")
        path = os.path.join(sys.argv[1], product, FILES.get(url.path, ""))
        if url.path not in FILES or not product.isdigit() or not os.path.isfile(path):
            self.send_error(404)
            return
        with open(path, "rb") as file:
            body = file.read()
        if FILES[url.path] == "version":
            body = body.strip() + b"\r\n"
        self.send_response(200)
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)


server = http.server.HTTPServer(("127.0.0.1", int(sys.argv[2]) if len(sys.argv) > 2 else 0), Handler)
print("serving on port", server.server_address[1], flush=True)
server.serve_forever()
