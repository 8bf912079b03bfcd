#!/bin/bash
# Builds and runs the relieve request site on this machine, as root:
#   bash site.sh start   builds, starts PostgreSQL, fastcgi-mono-server4 and nginx at
#                        http://127.0.0.1:8080/ and leaves them running
#   bash site.sh stop    stops what start (or test) started
#   bash site.sh test    builds, starts all on a throw-away database, runs the tests, stops
set -e
ROOT=$(cd "$(dirname "$0")" && pwd)
RUN=$ROOT/run
PG_PORT=55432
FCGI_PORT=9090
WEB_PORT=8080
PACKAGES="mono-devel mono-fastcgi-server4 nginx-light postgresql curl libjs-jquery libjs-jquery-ui libjs-jquery-ui-theme-cupertino"

install() {
    if ! dpkg -s $PACKAGES >/dev/null 2>&1; then
        apt-get update
        DEBIAN_FRONTEND=noninteractive apt-get install -y $PACKAGES
    fi
}

build() {
    dotnet build "$ROOT/src/App.vbproj" -nologo -v:q
    dotnet build "$ROOT/stubs/Login/Login.vbproj" -nologo -v:q
}

sql() {
    psql -h 127.0.0.1 -p $PG_PORT -U postgres -v ON_ERROR_STOP=1 -q "$@"
}

# Starts PostgreSQL with its data in run/$1 (or /tmp when the postgres user cannot reach run/).
# A new cluster gets the cas database, and then $2 (the sample data) when given. The schema is
# loaded every time.
start_db() {
    local data=$RUN/$1 pg_bin
    runuser -u postgres -- test -x "$RUN" || data=/tmp/relieve-request-$1
    [ "$3" != fresh ] || rm -rf "$data"
    pg_bin=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -1)
    local new=
    if [ ! -d "$data" ]; then
        new=1
        mkdir -p "$data" && chown postgres "$data"
        runuser -u postgres -- "$pg_bin/initdb" -D "$data" -A trust -U postgres >/dev/null
    fi
    runuser -u postgres -- "$pg_bin/pg_ctl" -D "$data" -l "$data/server.log" -w \
        -o "-p $PG_PORT -h 127.0.0.1 -c unix_socket_directories=''" start >/dev/null
    echo "$pg_bin $data" > "$RUN/pg.pid"
    [ -z "$new" ] || sql -d postgres -c "Create Database cas"
    sql -d cas -f "$ROOT/src/Schema.sql"
    [ -z "$new" ] || [ -z "$2" ] || sql -d cas -f "$2"
}

start_web() {
    mkdir -p "$RUN/nginx"
    cat > "$RUN/nginx/nginx.conf" <<CONF
pid $RUN/nginx/nginx.pid;
error_log $RUN/nginx/error.log;
events {}
http {
    include /etc/nginx/mime.types;
    access_log $RUN/nginx/access.log;
    client_body_temp_path $RUN/nginx/body;
    fastcgi_temp_path $RUN/nginx/fastcgi;
    proxy_temp_path $RUN/nginx/proxy;
    uwsgi_temp_path $RUN/nginx/uwsgi;
    scgi_temp_path $RUN/nginx/scgi;
    server {
        listen 127.0.0.1:$WEB_PORT;
        root $ROOT/site;
        location /javascript/ { alias /usr/share/javascript/; }
        location = /jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css { alias /usr/share/javascript/jquery-ui-themes/cupertino/jquery-ui.min.css; }
        location /jqueryui/css/cupertino/ { alias /usr/share/javascript/jquery-ui-themes/cupertino/; }
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$FCGI_PORT;
        }
    }
}
CONF
    setsid nohup fastcgi-mono-server4 /applications=/:"$ROOT/site" /socket=tcp:127.0.0.1:$FCGI_PORT \
        > "$RUN/fastcgi.log" 2>&1 < /dev/null &
    echo $! > "$RUN/fastcgi.pid"
    nginx -p "$RUN/nginx" -c "$RUN/nginx/nginx.conf" -e "$RUN/nginx/error.log"
    for _ in $(seq 60); do
        curl -fs -o /dev/null "http://127.0.0.1:$WEB_PORT/Login.aspx" && return 0
        sleep 1
    done
    echo "The site did not answer; see $RUN/fastcgi.log" >&2
    return 1
}

stop() {
    [ -f "$RUN/nginx/nginx.pid" ] && kill "$(cat "$RUN/nginx/nginx.pid")" 2>/dev/null || true
    [ -f "$RUN/fastcgi.pid" ] && kill "$(cat "$RUN/fastcgi.pid")" 2>/dev/null || true
    if [ -f "$RUN/pg.pid" ]; then
        read -r pg_bin data < "$RUN/pg.pid"
        runuser -u postgres -- "$pg_bin/pg_ctl" -D "$data" -m fast -w stop >/dev/null 2>&1 || true
    fi
    rm -f "$RUN/nginx/nginx.pid" "$RUN/fastcgi.pid" "$RUN/pg.pid"
    sleep 1
}

mkdir -p "$RUN"
case "$1" in
    start)
        install
        stop
        build
        start_db pg "$ROOT/stubs/SampleData.sql"
        start_web
        echo "Sign in at http://127.0.0.1:$WEB_PORT/Login.aspx (e.g. ?HoCode=H1&UserCode=U1); stop with: bash site.sh stop"
        ;;
    stop)
        stop
        ;;
    test)
        install
        stop
        build
        dotnet build "$ROOT/tests/Tests.vbproj" -nologo -v:q
        trap stop EXIT
        start_db pg-test "" fresh
        start_web
        runner=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe
        cd "$ROOT"
        mono "$runner" tests/bin/Tests.dll -parallel none -noshadow
        ;;
    *)
        echo "usage: bash site.sh start|stop|test" >&2
        exit 2
        ;;
esac
