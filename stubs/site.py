#!/usr/bin/env python3
"""Stand-in for the texture site (railtexture.example/train_texture/compose_data/).

The program reaches it as its HTTP proxy (http_proxy=http://127.0.0.1:PORT), so each request line
carries the full URL; .../compose_data/NAME is answered with the file NAME of the served folder,
anything missing with 404. Python's http.server does the serving. Loopback only.
Usage: site.py [PORT [FOLDER]]   (defaults: 8080, compose_data beside this file)
"""
import functools
import http.server
import os
import sys
import urllib.parse


class Handler(http.server.SimpleHTTPRequestHandler):
    def translate_path(self, path):
        return super().translate_path('/' + urllib.parse.urlsplit(path).path.rpartition('/compose_data/')[2])


port = int(sys.argv[1]) if len(sys.argv) > 1 else 8080
folder = sys.argv[2] if len(sys.argv) > 2 else os.path.join(os.path.dirname(os.path.abspath(__file__)), 'compose_data')
http.server.ThreadingHTTPServer(('127.0.0.1', port), functools.partial(Handler, directory=folder)).serve_forever()
