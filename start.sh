#!/usr/bin/env bash
# Builds the project, assembles the site into $TORDEVIK_OUT (default out/) and serves it on
# http://127.0.0.1:$PORT/ (default 8080): nginx in front of fastcgi-mono-server4 on port PORT+1000.
# The SMTP stand-in (stubs/Smtp) takes the mail on port SMTP_PORT (default PORT+2000) into $OUT/mail;
# the licence server's stand-in (stubs/LicenceServer.vb) is served by the site at /licence-server.axd.
# "./start.sh stop" ends them all. A site keeps its data folder and web.config (where the installer
# saves the database) from one start to the next; remove the out folder for a new site.
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$PWD
PORT=${PORT:-8080}
OUT=${TORDEVIK_OUT:-$ROOT/out}
SITE=$OUT/site
DATA=$OUT/data
# The SMTP stand-in: its port and the folder where it writes the mail that it receives.
SMTP_PORT=${SMTP_PORT:-$((PORT + 2000))}
MAIL=$OUT/mail
export TORDEVIK_SA_PASSWORD=${TORDEVIK_SA_PASSWORD:-Sa-Pass-1}

stop() {
    for name in nginx fastcgi smtp; do
        if [ -f "$OUT/$name.pid" ]; then
            kill "$(cat "$OUT/$name.pid")" 2>/dev/null || true
            rm -f "$OUT/$name.pid"
        fi
    done
}

if [ "${1:-}" = stop ]; then
    stop
    exit 0
fi
stop

missing=()
for package in mono-devel mono-fastcgi-server4 nginx-light curl; do
    dpkg -s "$package" >/dev/null 2>&1 || missing+=("$package")
done
if [ ${#missing[@]} -gt 0 ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y --no-install-recommends "${missing[@]}"
fi

dotnet build 002_TordevikWeb/tests/TordevikWeb.Tests.vbproj
dotnet build 002_TordevikWeb/build/Precompile.vbproj
dotnet build stubs/Smtp/SmtpStandIn.vbproj

# The site's own files: everything in the folder but code, projects, build output and the
# markup of the compiled pages (they are served from bin/ through the .compiled files).
copy_files() {
    (cd "$1" && find . -type f ! -path './bin/*' ! -path './obj/*' ! -path './ASP/*' \
        ! -name '*.vb' ! -name '*.cs' ! -name '*.*proj' ! -name web.config \
        ! -iname '*.aspx' ! -iname '*.ascx' ! -iname '*.master' -print0) |
        (cd "$1" && xargs -0 -r cp --parents -t "$2")
}

rm -rf "$SITE/bin"
mkdir -p "$SITE/bin" "$SITE/install" "$OUT/nginx"
cp 002_TordevikWeb/src/bin/Debug/*.dll 002_TordevikWeb/src/bin/Debug/*.pdb "$SITE/bin/"
copy_files 002_TordevikWeb/src "$SITE"
copy_files 001_TordevikInstall/src "$SITE/install"
printf '<?xml version="1.0"?>\n<precompiledApp version="2" updatable="false"/>\n' > "$SITE/PrecompiledApp.config"
mono 002_TordevikWeb/build/bin/Debug/Precompile.exe "$SITE"

# The admin pages that have markup only (no .compiled file): deployed as they are and compiled by the
# server at run time. The master pages and user controls that they name are compiled ones; an empty
# file at each such path is all their parsing needs.
for page in $(cd 002_TordevikWeb/src/Admin && find . -iname '*.aspx'); do
    page=${page#./}
    grep -qi "virtualPath=\"/admin/$page\"" "$SITE"/bin/*.compiled && continue
    mkdir -p "$(dirname "$SITE/admin/$page")"
    cp "002_TordevikWeb/src/Admin/$page" "$SITE/admin/$page"
    for ref in $(grep -oiE '(MasterPageFile|Src)="[^"]+"' "$SITE/admin/$page" | cut -d'"' -f2); do
        case $ref in
            "~/"*) file=$SITE/${ref#"~/"} ;;
            *) file=$(dirname "$SITE/admin/$page")/$ref ;;
        esac
        mkdir -p "$(dirname "$file")"
        [ -e "$file" ] || : > "$file"
    done
    # Its meta:resourcekey attributes need a local resource file, which this source lacks: an empty one.
    if grep -q 'meta:resourcekey' "$SITE/admin/$page"; then
        mkdir -p "$(dirname "$SITE/admin/$page")/App_LocalResources"
        cat > "$(dirname "$SITE/admin/$page")/App_LocalResources/$(basename "$page").resx" <<EOF
<?xml version="1.0" encoding="utf-8"?>
<root>
  <resheader name="resmimetype"><value>text/microsoft-resx</value></resheader>
  <resheader name="version"><value>2.0</value></resheader>
  <resheader name="reader"><value>System.Resources.ResXResourceReader, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>
  <resheader name="writer"><value>System.Resources.ResXResourceWriter, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>
</root>
EOF
    fi
done
# Mono compiles Visual Basic with the "vbnc" on PATH: here Roslyn's vbc.exe (from the NuGet package that
# the Precompile project brings).
mkdir -p "$OUT/vbc"
printf '#!/bin/sh\nexec mono "%s/002_TordevikWeb/build/bin/Debug/roslyn/vbc.exe" "$@"\n' "$ROOT" > "$OUT/vbc/vbnc"
chmod +x "$OUT/vbc/vbnc"

# This machine's web.config: the product's, with the SQL Server stand-in registered and named.
if [ ! -d "$DATA" ] || [ ! -f "$SITE/web.config" ]; then
    mkdir -p "$DATA"
    sed -e 's|key="SqlServerProviderName" value="[^"]*"|key="SqlServerProviderName" value="Tordevik.Stubs.SqlServer"|' \
        -e "s|<appSettings>|<appSettings>\n    <add key=\"SqlServerStandIn.DataFolder\" value=\"$DATA\" />\n    <add key=\"SqlServerStandIn.SaPassword\" value=\"$TORDEVIK_SA_PASSWORD\" />|" \
        -e "s|<network host=\"[^\"]*\" port=\"[^\"]*\"|<network host=\"127.0.0.1\" port=\"$SMTP_PORT\"|" \
        -e "s|key=\"LicenceServerUrl\" value=\"[^\"]*\"|key=\"LicenceServerUrl\" value=\"http://127.0.0.1:$PORT/licence-server.axd\"|" \
        -e 's|<system.web>|<system.web>\n    <httpHandlers>\n      <add verb="*" path="licence-server.axd" type="Stubs.Licence.LicenceServerStandIn, Stubs" />\n    </httpHandlers>|' \
        -e 's|assembly="AspNetPager"|assembly="Stubs"|' \
        -e 's|</configuration>|  <system.data>\n    <DbProviderFactories>\n      <add name="SQL Server stand-in" invariant="Tordevik.Stubs.SqlServer" description="SQL Server stand-in" type="Stubs.SqlServer.SqlServerStandInFactory, Stubs" />\n    </DbProviderFactories>\n  </system.data>\n</configuration>|' \
        002_TordevikWeb/src/web.config > "$SITE/web.config"
fi

cat > "$OUT/nginx/nginx.conf" <<EOF
user root root;
worker_processes 1;
pid $OUT/nginx.pid;
error_log $OUT/nginx/error.log;
events { worker_connections 256; }
http {
    access_log $OUT/nginx/access.log;
    client_body_temp_path $OUT/nginx/body;
    fastcgi_temp_path $OUT/nginx/fastcgi;
    proxy_temp_path $OUT/nginx/proxy;
    uwsgi_temp_path $OUT/nginx/uwsgi;
    scgi_temp_path $OUT/nginx/scgi;
    client_max_body_size 64m;
    server {
        listen 127.0.0.1:$PORT;
        root $SITE;
        # The pages are precompiled, not files on disk: the site's address opens its home page.
        rewrite ^/\$ /default.aspx;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param HTTP_HOST \$host:\$server_port;
            fastcgi_pass 127.0.0.1:$((PORT + 1000));
        }
    }
}
EOF

setsid mono stubs/Smtp/bin/Debug/SmtpStandIn.exe "$SMTP_PORT" "$MAIL" >"$OUT/smtp.log" 2>&1 </dev/null &
echo $! > "$OUT/smtp.pid"
PATH=$OUT/vbc:$PATH MONO_IOMAP=all setsid fastcgi-mono-server4 /applications=/:"$SITE"/ /socket=tcp:127.0.0.1:$((PORT + 1000)) \
    >"$OUT/fastcgi.log" 2>&1 </dev/null &
echo $! > "$OUT/fastcgi.pid"
nginx -e "$OUT/nginx/error.log" -c "$OUT/nginx/nginx.conf"

for _ in $(seq 120); do
    code=$(curl -s -o /dev/null -w '%{http_code}' --max-time 60 "http://127.0.0.1:$PORT/" || true)
    case $code in
        000|502|503|504) sleep 1 ;;
        *) echo "Site: http://127.0.0.1:$PORT/"; exit 0 ;;
    esac
done
echo "The site did not answer on http://127.0.0.1:$PORT/ (see $OUT/fastcgi.log)" >&2
stop
exit 1
