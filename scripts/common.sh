# Shared by test.sh and start.sh (sourced): installs what is missing, builds, prepares the
# database file, the printer stand-in and the SQL Server and web server stand-ins.
set -euo pipefail
ROOT=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
APP=$ROOT/src/bin/Release
SQL=$ROOT/stubs/SqlServer/bin/Release/net10.0/SqlServer.dll
WEB=$ROOT/stubs/UpdateServer/bin/Release/net10.0/UpdateServer.dll
export MONO_IOMAP=all
export DOTNET_CLI_TELEMETRY_OPTOUT=1 DOTNET_NOLOGO=1

install_packages() {
    local need=(mono-complete xvfb xauth openbox cups printer-driver-cups-pdf xdg-utils)
    if ! dpkg -s "${need[@]}" >/dev/null 2>&1; then
        apt-get update -q
        DEBIAN_FRONTEND=noninteractive apt-get install -y -q "${need[@]}"
    fi
}

build() {
    dotnet build "$ROOT/stubs/SqlServer" -c Release -nologo -v q
    dotnet build "$ROOT/stubs/UpdateServer" -c Release -nologo -v q
    dotnet build "$ROOT/tests" -c Release -nologo -v q
}

# Mono needs a printer for the list forms: a PDF printer on CUPS is the stand-in.
printer() {
    pgrep -x cupsd >/dev/null || cupsd
    for i in $(seq 50); do lpstat -r >/dev/null 2>&1 && break; sleep 0.2; done
    if ! lpstat -d 2>/dev/null | grep -q "destination:"; then
        lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
        lpadmin -d PDF
    fi
}

# $1: the folder the program runs in. Makes data/Backup/InvManDB1.mdf from the schema if missing.
database() {
    if [ ! -f "$1/data/Backup/InvManDB1.mdf" ]; then
        mkdir -p "$1/data/Backup"
        dotnet "$SQL" --script "$ROOT/src/data/InvManDB1.sql" --db "$1/data/Backup/InvManDB1.mdf"
    fi
}

# Runs a command on a new Xvfb display with a window manager (openbox), as on a desktop:
# forms are activated only where a window manager gives them the focus.
on_xvfb() {
    xvfb-run -a -s "-screen 0 1280x1024x24" bash -c 'openbox >/dev/null 2>&1 & sleep 0.5; "$@"' on_xvfb "$@"
}

# $1: the folder the SQL Server stand-in serves; $2: the web stand-in's files (default: its own).
# Both stand-ins stop when the script ends.
standins() {
    dotnet "$SQL" --root "$1" --port 1433 & local sql=$!
    dotnet "$WEB" --port 8080 ${2:+--root "$2"} & local web=$!
    trap "kill $sql $web 2>/dev/null || true" EXIT
    for i in $(seq 100); do
        (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null && (exec 3<>/dev/tcp/127.0.0.1/8080) 2>/dev/null && break
        sleep 0.2
    done
    export http_proxy=http://localhost:8080
}
