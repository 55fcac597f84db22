# Shared by start.sh and test.sh: installs what a fresh machine lacks, builds, and starts the
# database and the DR300 stand-in. Source it from the project's root.
set -e
ROOT=$(pwd)
export PGPORT=${PGPORT:-54329} PGHOST=${PGHOST:-localhost} PGUSER=postgres
export MONO_IOMAP=all
# The Windows fonts the forms name, as IPA Gothic (stubs/fonts.conf).
export FONTCONFIG_FILE=$ROOT/stubs/fonts.conf
PGDATA=${PGDATA_DIR:-/tmp/labelprinter-pg}
PGBIN=/usr/lib/postgresql/15/bin

install_deps() {
    local need=""
    command -v mono >/dev/null || need="$need mono-devel"
    command -v xvfb-run >/dev/null || need="$need xvfb xauth"
    command -v socat >/dev/null || need="$need socat"
    command -v gcc >/dev/null || need="$need gcc libc6-dev"
    command -v pgrep >/dev/null || need="$need procps"
    [ -x $PGBIN/initdb ] || need="$need postgresql-15"
    dpkg -s fonts-ipafont-gothic >/dev/null 2>&1 || need="$need fonts-ipafont-gothic"
    if [ -n "$need" ]; then
        apt-get update -qq
        DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null
    fi
}

build() {
    dotnet build -c Release -v q -nologo "$@"
}

# A private PostgreSQL cluster on this machine, run as user postgres.
start_db() {
    if [ ! -f $PGDATA/PG_VERSION ]; then
        mkdir -p $PGDATA && chown postgres $PGDATA
        su postgres -c "$PGBIN/initdb -D $PGDATA -U postgres -A trust -E UTF8 --locale=C" >/dev/null
    fi
    if ! su postgres -c "$PGBIN/pg_ctl -D $PGDATA status" >/dev/null 2>&1; then
        su postgres -c "$PGBIN/pg_ctl -D $PGDATA -l $PGDATA/log -w -o '-p $PGPORT -k /tmp -c listen_addresses=localhost' start" >/dev/null
    fi
}

# Creates database $1 from the shipped SQL file when it is not there yet.
create_db() {
    if ! psql -d postgres -tAc "SELECT 1 FROM pg_database WHERE datname = '$1'" | grep -q 1; then
        psql -q -d postgres -c "CREATE DATABASE $1"
        psql -q -v ON_ERROR_STOP=1 -d $1 -f src/Sql/LabelPrinter.sql
    fi
}

# The DR300 at the end of a serial line: a pseudo-terminal whose printer side socat keeps in
# $DR300_OUT, and the library that lets Mono's SerialPort open it.
start_dr300() {
    export DR300_TTY=${DR300_TTY:-/tmp/labelprinter-dr300} DR300_OUT=${DR300_OUT:-/tmp/labelprinter-dr300.bin}
    gcc -shared -fPIC -O2 -o /tmp/labelprinter-ptyserial.so stubs/dr300/ptyserial.c -ldl
    export DR300_PRELOAD=/tmp/labelprinter-ptyserial.so
    if ! pgrep -f "PTY,link=$DR300_TTY" >/dev/null; then
        rm -f "$DR300_TTY"
        socat -u PTY,link=$DR300_TTY,raw,echo=0 OPEN:$DR300_OUT,creat,append >/dev/null 2>&1 &
        for i in $(seq 50); do [ -e "$DR300_TTY" ] && break; sleep 0.1; done
    fi
}
