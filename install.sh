#!/usr/bin/env bash
# Installs the Debian packages the parts need (README: "Install"). Safe to run again.
set -eu
pkgs="mono-complete xvfb xauth libgdiplus cups-daemon mono-fastcgi-server4 nginx-light curl"
missing=""
for p in $pkgs; do dpkg -s "$p" >/dev/null 2>&1 || missing="$missing $p"; done
if [ -n "$missing" ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $missing
fi
if [ ! -f /usr/lib/mono/gac/Microsoft.VisualBasic/10.0.0.0__b03f5f7f11d50a3a/Microsoft.VisualBasic.dll ]; then
  echo "Mono's Visual Basic runtime (Microsoft.VisualBasic 10.0 in /usr/lib/mono/gac) is missing" >&2
  exit 1
fi
# Mono's print preview (EMP's reports) needs an installed printer: a CUPS queue that prints nowhere
if [ ! -s /etc/cups/printers.conf ]; then
  printf '<DefaultPrinter Preview>\nInfo Print preview\nDeviceURI ipp://127.0.0.1:9/none\nState Idle\nAccepting Yes\nShared No\n</DefaultPrinter>\n' > /etc/cups/printers.conf
fi
