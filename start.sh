#!/usr/bin/env bash
# Builds the site, makes its database when it is missing, and serves it on
# http://127.0.0.1:8080 (fastcgi-mono-server4 behind nginx) until stopped, with the
# reCAPTCHA replacement of stubs/recaptcha on 127.0.0.1:8081.
set -eu
root=$(cd "$(dirname "$0")" && pwd)
run="$root/.run"
db="$root/src/App_Data/allevel.db"
mkdir -p "$run/logs"
export MONO_IOMAP=all

dotnet build "$root/src/Allevel.vbproj" -nologo -v q
dotnet build "$root/stubs/recaptcha/Recaptcha.vbproj" -nologo -v q
[ -f "$db" ] || sqlite3 "$db" < "$root/src/App_Data/allevel.sql"

cat > "$run/nginx.conf" <<CONF
pid $run/nginx.pid;
error_log $run/logs/error.log;
events {}
http {
    access_log $run/logs/access.log;
    client_body_temp_path $run;
    fastcgi_temp_path $run;
    server {
        listen 127.0.0.1:8080;
        root $root/src;
        location / {
            fastcgi_pass 127.0.0.1:9000;
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
        }
    }
}
CONF

pids=()
trap 'kill "${pids[@]}" 2>/dev/null; wait' EXIT INT TERM
dotnet "$root/stubs/recaptcha/bin/Debug/net10.0/Recaptcha.dll" 127.0.0.1:8081 YOUR_RECAPTCHA_SECRET &
pids+=($!)
fastcgi-mono-server4 /applications=/:"$root/src/" /socket=tcp:127.0.0.1:9000 &
pids+=($!)
nginx -p "$run" -c "$run/nginx.conf" -g 'daemon off;' &
pids+=($!)
echo "Serving http://127.0.0.1:8080/home.aspx (staff: /login.aspx); Ctrl-C stops."
wait -n
