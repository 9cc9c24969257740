#!/bin/sh
# STAND-IN for the weight indicator, run by socat on the pty COM<n>. It answers the commands of
# ComVaha.vb: READ with the stability and weight held in the text file $1 (e.g. "ST 12.5": stable,
# 12.5 kg; "US 12.5": unstable), as "ST,GS,+0012.50,kg"; VER with a version line.
while IFS= read -r cmd; do
  case "$cmd" in
    READ*) read -r stav vaha < "$1"; printf '%s,GS,%+08.2f,kg\r\n' "$stav" "$vaha" ;;
    VER*) printf 'VER,stand-in indicator 1.0\r\n' ;;
  esac
done
