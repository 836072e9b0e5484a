#!/usr/bin/env python3
"""Stand-in for the web search engine that frmnetlock asks: an HTTP server on this machine, reached
as the HTTP proxy (http_proxy=http://127.0.0.1:PORT), that answers a search request (q=...) with
the sites of sites.txt whose name or description holds every query word, in the result markup
that frmnetlock parses, and with no results when none does."""
import html
import os
import sys
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer
from urllib.parse import parse_qs, urlsplit

SITES = os.path.join(os.path.dirname(os.path.abspath(__file__)), "sites.txt")


def results(query):
    words = query.lower().split()
    found = []
    with open(SITES, encoding="utf-8") as lines:
        for line in lines:
            host, _, description = line.strip().partition("\t")
            text = (host + " " + description).lower()
            if host and words and all(word in text for word in words):
                found.append('<h3 class=r><a href="http://%s/" class=l>%s</a></h3>'
                             % (host, html.escape(description)))
    return found


class Search(BaseHTTPRequestHandler):
    def do_GET(self):
        query = parse_qs(urlsplit(self.path).query).get("q", [""])[0]
        body = ("<html><body>%s</body></html>" % "\n".join(results(query))).encode("utf-8")
        self.send_response(200)
        self.send_header("Content-Type", "text/html; charset=utf-8")
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)


if __name__ == "__main__":
    ThreadingHTTPServer(("127.0.0.1", int(sys.argv[1]) if len(sys.argv) > 1 else 8765), Search).serve_forever()
