#!/bin/sh
# Stand-in for the desktop's web browser, which these machines do not have: it only records the
# address it is given, one line each, in $BROWSER_LOG (by default browser.log in the working folder).
echo "$1" >> "${BROWSER_LOG:-browser.log}"
