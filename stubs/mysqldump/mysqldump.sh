#!/bin/sh
# Stand-in for mysqldump.exe, the MySQL client that the program ships beside Almox.exe on Windows.
# The build copies this script there as mysqldump.exe; it hands its arguments on to MariaDB's
# mysqldump (package mariadb-client), with the backslashes of a --result-file= path turned into
# the slashes that separate folders here (the program joins that path in the Windows way).
for arg do
  shift
  case $arg in
    --result-file=*) arg=$(printf '%s' "$arg" | tr '\\' '/') ;;
  esac
  set -- "$@" "$arg"
done
exec mysqldump "$@"
