#!/usr/bin/env python3
"""Stand-in for the maker's web server (www.evterix.example and the download addresses).

Serves a folder by the path of each request. The program reaches it through http_proxy, so a
request line carries the whole address (GET http://host/path HTTP/1.1): only its path is used.
Usage: www.py FOLDER PORT   (listens on 127.0.0.1)
"""
import functools, http.server, sys, urllib.parse


class Handler(http.server.SimpleHTTPRequestHandler):
    def translate_path(self, path):
        return super().translate_path(urllib.parse.urlsplit(path).path)


folder, port = sys.argv[1], int(sys.argv[2])
handler = functools.partial(Handler, directory=folder)
http.server.ThreadingHTTPServer(("127.0.0.1", port), handler).serve_forever()
