#!/bin/sh
# Stand-in for the browser: Debian's Mono hands no URL to xdg-open but looks the URL up on PATH, so this path is the URL.
echo "browser (stand-in) opens: https://word-to-pdf.calrino.com"
