# Shared steps of test.sh and start.sh: install what the build and the server need, build, start
# PostgreSQL with the application's database, and serve src/ with Mono's ASP.NET behind nginx.
set -euo pipefail
ROOT="$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)"
PORT="${PORT:-8088}"
FASTCGI_PORT="${FASTCGI_PORT:-9088}"
RUN="$ROOT/.run/$PORT"

# Arguments are command=package pairs: each package is installed when its command is missing.
install_missing() {
    local missing=() pair
    for pair in "$@"; do
        command -v "${pair%%=*}" >/dev/null || missing+=("${pair#*=}")
    done
    if [ ${#missing[@]} -gt 0 ]; then
        apt-get update -qq
        DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${missing[@]}" >/dev/null
    fi
}

build() {
    install_missing mono=mono-complete fastcgi-mono-server4=mono-fastcgi-server4 nginx=nginx-light \
        pg_ctlcluster=postgresql llvm-rc=llvm npm=npm curl=curl
    (cd "$ROOT" && npm ci --silent --no-audit --no-fund)
    cp "$ROOT/node_modules/jquery/jquery.min.js" "$ROOT/src/App_JScript/jquery-1.9.1.min.js"
    dotnet build "$ROOT/src/App.vbproj" -nologo -v quiet
}

start_database() {
    local cluster
    cluster="$(pg_lsclusters -h | head -1 | awk '{print $1 " " $2}')"
    pg_ctlcluster $cluster start >/dev/null 2>&1 || true
    psql_admin() { su postgres -c "psql -qtAc \"$1\""; }
    [ "$(psql_admin "SELECT 1 FROM pg_roles WHERE rolname = 'admintree'")" = 1 ] ||
        psql_admin "CREATE ROLE admintree LOGIN PASSWORD 'admintree'"
    [ "$(psql_admin "SELECT 1 FROM pg_database WHERE datname = 'admintree'")" = 1 ] ||
        psql_admin "CREATE DATABASE admintree OWNER admintree"
    PGPASSWORD=admintree psql -q -h localhost -U admintree admintree -f "$ROOT/src/schema.sql"
}

start_web() {
    mkdir -p "$RUN"
    cat > "$RUN/nginx.conf" <<CONF
daemon off;
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events {}
http {
    include /etc/nginx/mime.types;
    access_log off;
    client_body_temp_path $RUN;
    fastcgi_temp_path $RUN;
    server {
        listen 127.0.0.1:$PORT;
        root $ROOT/src;
        location ~ \.aspx\$ {
            fastcgi_pass 127.0.0.1:$FASTCGI_PORT;
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
        }
        location ~ ^/(App_Themes|App_JScript|images)/ {}
        location / { return 404; }
    }
}
CONF
    fastcgi-mono-server4 /applications=/:"$ROOT/src" /socket=tcp:127.0.0.1:$FASTCGI_PORT > "$RUN/fastcgi.log" 2>&1 &
    FASTCGI_PID=$!
    nginx -c "$RUN/nginx.conf" &
    NGINX_PID=$!
    trap 'kill $FASTCGI_PID $NGINX_PID 2>/dev/null || true' EXIT
    for _ in $(seq 60); do
        curl -so /dev/null "http://127.0.0.1:$PORT/signin.aspx" && return 0
        sleep 1
    done
    echo "the web server did not answer; see $RUN" >&2
    return 1
}
