#!/bin/sh
# Stand-in for the game server program: notes that it was started, in server.log beside it, and ends.
cd "$(dirname "$0")" && echo "server started $(date '+%Y-%m-%d %H:%M:%S')" >> server.log
