#!/bin/sh
# Stand-in for a web browser, which these machines lack. Mono's Process.Start of a URL looks for an
# executable of the URL's very name on PATH, so this file's path is the address that it "opens":
# with stubs/browser on PATH, Process.Start("http://www.belnetor.com") runs it.
address="$(basename "$(dirname "$0")")//$(basename "$0")"
echo "opened $address"
echo "$address" >> "$(dirname "$(dirname "$0")")/history"
