#!/usr/bin/python3
# STAND-IN for the system web browser. Mono 6.8 opens a URL by running it as a program path
# (searched in the working folder and PATH); it never runs xdg-open. Mounted (FUSE) on
# <dir>/https:/www.google.com/maps/place, with <dir> on PATH, every name in that folder is an
# executable that appends the URL it was started as to the log file, one line per page opened.
#   browser.py <dir> <log file>
import os, stat, sys
from fusepy import FUSE, Operations

folder = os.path.join(os.path.abspath(sys.argv[1]), 'https:', 'www.google.com', 'maps', 'place')
log = os.path.abspath(sys.argv[2])
prefix = os.path.abspath(sys.argv[1]) + '/'
script = ('#!/bin/sh\nu="$0"\necho "${u#%s}" >> "%s"\n' % (prefix, log)).encode()


class Browser(Operations):
    def getattr(self, path, fh=None):
        if path == '/':
            return dict(st_mode=stat.S_IFDIR | 0o755, st_nlink=2)
        return dict(st_mode=stat.S_IFREG | 0o755, st_nlink=1, st_size=len(script))

    def readdir(self, path, fh):
        return ['.', '..']

    def open(self, path, flags):
        return 0

    def read(self, path, size, offset, fh):
        return script[offset:offset + size]


os.makedirs(folder, exist_ok=True)
FUSE(Browser(), folder, foreground=True, nothreads=True)
