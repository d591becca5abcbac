#!/bin/sh
# Makes the SQLite files that stand in for the .mdb databases, one per .sql file beside this
# script, in the folder given (default: the current one). Existing files are kept.
set -e
here=$(cd "$(dirname "$0")" && pwd)
dest=${1:-.}
mkdir -p "$dest"
for sql in "$here"/*.sql; do
    db="$dest/$(basename "$sql" .sql).mdb"
    [ -f "$db" ] || sqlite3 "$db" < "$sql"
done
