#!/usr/bin/env python3
"""Stand-in for the update server, which can't be reached here. It serves the files of
stubs/updates/ by the request's path, bound to 127.0.0.1. The program reaches it through
http_proxy, so its request for http://<server>/itunnel/lastversion.ini is answered with
stubs/updates/itunnel/lastversion.ini. Usage: python3 stubs/update_server.py [port]"""
import http.server
import os
import sys
import urllib.parse

FOLDER = os.path.join(os.path.dirname(os.path.abspath(__file__)), "updates")


class Handler(http.server.SimpleHTTPRequestHandler):
    def __init__(self, *args, **kwargs):
        super().__init__(*args, directory=FOLDER, **kwargs)

    def translate_path(self, path):
        # A proxied request names the whole URL; only its path picks the file.
        return super().translate_path(urllib.parse.urlsplit(path).path)


port = int(sys.argv[1]) if len(sys.argv) > 1 else 8080
http.server.ThreadingHTTPServer(("127.0.0.1", port), Handler).serve_forever()
