#!/usr/bin/env bash
# Stand-in for a board in client mode: connects to a listening sample as board N (its first line
# is the number) and stays connected until it is ended.  Usage: stubs/board.sh N [PORT] [HOST]
exec 3<>"/dev/tcp/${3:-127.0.0.1}/${2:-50176}" || exit 1
echo "$1" >&3
exec cat <&3 >/dev/null
