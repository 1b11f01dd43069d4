#!/usr/bin/env python3
"""Stand-in for the web servers the program reads: the lottery results (powerball.com,
megamillions.com) and the maker's update files (braravio.com). The program reaches it as its
HTTP proxy (http_proxy=http://127.0.0.1:<port>/), so the addresses in the code stay as they are.

Each GET is answered with the file <folder>/<host>/<path> as it was published there by a user or
a test, e.g. <folder>/www.powerball.com/powerball/winnums-text.txt; a missing file is a 404.

usage: lottery_server.py --port 8411 --folder DIR
"""
import argparse
import http.server
import os
import urllib.parse


class Publisher(http.server.BaseHTTPRequestHandler):
    folder = "."

    def do_GET(self):
        url = urllib.parse.urlsplit(self.path)
        host = url.hostname or self.headers.get("Host", "").split(":")[0]
        path = os.path.normpath(os.path.join(self.folder, host, url.path.lstrip("/")))
        if not path.startswith(os.path.abspath(self.folder)) or not os.path.isfile(path):
            self.send_error(404)
            return
        with open(path, "rb") as published:
            body = published.read()
        self.send_response(200)
        self.send_header("Content-Type", "text/plain")
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)


def main():
    options = argparse.ArgumentParser()
    options.add_argument("--port", type=int, default=8411)
    options.add_argument("--folder", default=".")
    args = options.parse_args()
    Publisher.folder = os.path.abspath(args.folder)
    os.makedirs(Publisher.folder, exist_ok=True)
    http.server.ThreadingHTTPServer(("127.0.0.1", args.port), Publisher).serve_forever()


if __name__ == "__main__":
    main()
