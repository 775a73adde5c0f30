#!/usr/bin/env bash
# Builds, starts PostgreSQL with the application's database (created with its schema when
# missing), serves the application and prints the page's address. Ctrl+C stops the server.
source "$(dirname "$0")/lib.sh"
build
start_database
start_web
echo "Serving http://127.0.0.1:$PORT/navigation/administration.aspx"
wait
