#!/bin/sh
# Stand-in help viewer for Mono's Help.ShowHelp, which starts the program named by MONO_HELP_VIEWER
# with the page to show. This prints that page as plain text where the program was started, with
# the backslashes of its path turned into slashes.
page=$(printf '%s' "$1" | tr '\\' '/')
sed -e 's/<[^>]*>//g' -e '/^[[:space:]]*$/d' "$page"
