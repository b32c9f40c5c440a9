#!/usr/bin/env python3
"""Stand-in for the vendor's web site (vendor.example), for Help > Check for Updates and Exit's
offer to register. Serves the files of a folder (site/ beside this file unless one is given) on
127.0.0.1. DIRT reaches it when http_proxy points here: each proxy-style request
(GET http://vendor.example/downloads_02/dirtsetup.exe) is answered with the file of that name.

Usage: server.py [PORT [FOLDER]]    (PORT defaults to 8642)
"""
import http.server
import os
import sys
import urllib.parse

port = int(sys.argv[1]) if len(sys.argv) > 1 else 8642
folder = sys.argv[2] if len(sys.argv) > 2 else os.path.join(os.path.dirname(os.path.abspath(__file__)), 'site')


class Handler(http.server.SimpleHTTPRequestHandler):
    def translate_path(self, path):
        return os.path.join(folder, os.path.basename(urllib.parse.urlparse(path).path))


http.server.ThreadingHTTPServer(('127.0.0.1', port), Handler).serve_forever()
