#!/usr/bin/env bash
# Builds and serves the site with Mono's FastCGI server behind nginx, on 127.0.0.1.
#   bash site.sh start   build, lay out a copy of the site in $RUN_DIR/site and serve it on $PORT
#   bash site.sh stop    stop both servers
#   bash site.sh test    build everything, start the site, run the tests, stop the site
# Settings: PORT (default 8080), FCGI_PORT (default 9000), RUN_DIR (default /tmp/sytavex).
set -eu
cd "$(dirname "$0")"
PORT=${PORT:-8080}
FCGI_PORT=${FCGI_PORT:-9000}
RUN_DIR=${RUN_DIR:-/tmp/sytavex}
SITE=$RUN_DIR/site

stop() {
    for file in "$RUN_DIR/nginx.pid" "$RUN_DIR/fastcgi.pid"; do
        [ -f "$file" ] || continue
        pid=$(cat "$file")
        kill "$pid" 2>/dev/null || true
        while kill -0 "$pid" 2>/dev/null; do sleep 0.2; done
        rm -f "$file"
    done
}

start() {
    stop
    dotnet build src/Sytavex.vbproj -c Release -nologo -v q
    # The install wizard deletes its own files, so the servers get a copy of the site.
    rm -rf "$SITE" && mkdir -p "$SITE/bin" "$RUN_DIR/tmp"
    (cd src && cp --parents web.config *.aspx */*.aspx Template/* "$SITE/")
    cp src/bin/Release/net48/Sytavex*.dll "$SITE/bin/"
    cat > "$RUN_DIR/nginx.conf" <<EOF
pid $RUN_DIR/nginx.pid;
error_log $RUN_DIR/nginx-error.log;
events {}
http {
    access_log off;
    client_body_temp_path $RUN_DIR/tmp/body;
    fastcgi_temp_path $RUN_DIR/tmp/fastcgi;
    proxy_temp_path $RUN_DIR/tmp/proxy;
    uwsgi_temp_path $RUN_DIR/tmp/uwsgi;
    scgi_temp_path $RUN_DIR/tmp/scgi;
    server {
        listen 127.0.0.1:$PORT;
        root $SITE;
        location / {
            fastcgi_pass 127.0.0.1:$FCGI_PORT;
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
        }
    }
}
EOF
    nohup fastcgi-mono-server4 /applications=/:"$SITE" /socket=tcp:127.0.0.1:"$FCGI_PORT" > "$RUN_DIR/fastcgi.log" 2>&1 &
    echo $! > "$RUN_DIR/fastcgi.pid"
    nginx -e "$RUN_DIR/nginx-error.log" -c "$RUN_DIR/nginx.conf"
    for _ in $(seq 60); do
        curl -sf -o /dev/null "http://127.0.0.1:$PORT/Index.aspx" && { echo "serving http://127.0.0.1:$PORT/"; return; }
        sleep 1
    done
    echo "the site did not start; see $RUN_DIR/*.log" >&2
    exit 1
}

case "${1:-}" in
    start) start ;;
    stop) stop ;;
    test)
        dotnet build tests/Sytavex.Tests.vbproj -c Release -nologo -v q
        start
        trap stop EXIT
        packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
        SITE_URL="http://127.0.0.1:$PORT" SITE_DIR="$SITE" mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
            tests/bin/Release/net48/Sytavex.Tests.dll -noshadow -parallel none
        ;;
    *) echo "usage: bash site.sh start|stop|test" >&2; exit 2 ;;
esac
