#!/usr/bin/env python3
"""Stand-in for vHostGen's update server, which can't be had here (stubs/).

Serves the files of FOLDER at their URL paths over HTTP on 127.0.0.1:PORT. The program asks for
http://updates.example/vhg/..., so runs point http_proxy at this server, which then receives the
whole URL and serves FOLDER/vhg/... for it.

Usage: updateserver.py FOLDER PORT
"""
import functools
import http.server
import sys
import urllib.parse


class Handler(http.server.SimpleHTTPRequestHandler):
    def translate_path(self, path):
        return super().translate_path(urllib.parse.urlsplit(path).path)


folder, port = sys.argv[1], int(sys.argv[2])
server = http.server.ThreadingHTTPServer(("127.0.0.1", port), functools.partial(Handler, directory=folder))
server.serve_forever()
