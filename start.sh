#!/usr/bin/env bash
# Starts MT1502 部門別売上日報 under Mono against the PostgreSQL stand-in (see README.md).
set -e
top=$(cd "$(dirname "$0")" && pwd)
"$top/stubs/db/setup.sh"
[ -f "$top/src/bin/Debug/net48/MT1502.exe" ] || dotnet build "$top/src/MT1502.vbproj" -nologo -v q -clp:ErrorsOnly
cd "$top/src/bin/Debug/net48"
export LANG=ja_JP.UTF-8 MONO_IOMAP=all
exec mono MT1502.exe "$@"
