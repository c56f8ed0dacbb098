#!/usr/bin/env bash
# ./run.sh       sets up, builds and starts the program (on $DISPLAY, or under Xvfb where there is none)
# ./run.sh test  sets up, builds and runs the tests under Xvfb
# ./run.sh web   sets up, builds and serves the page Recaptcha/Recaptcha.aspx on http://127.0.0.1:8080
set -euo pipefail
cd "$(dirname "$0")"
top=$(pwd)
build="$top/.build"
mkdir -p "$build"
export MONO_IOMAP=all
export MONO_EVENTLOG_TYPE="local:$build/eventlog"
export DOTNET_CLI_TELEMETRY_OPTOUT=1 DOTNET_NOLOGO=1

need=()
command -v mono >/dev/null && [[ -f /usr/lib/mono/4.5/System.Web.dll ]] || need+=(mono-complete)
command -v xvfb-run >/dev/null || need+=(xvfb xauth)
command -v mariadbd >/dev/null || command -v mysqld >/dev/null || need+=(mariadb-server)
[[ -f /usr/share/wine/fonts/tahoma.ttf ]] || need+=(fonts-wine)
[[ -d /usr/share/fonts/truetype/liberation ]] || need+=(fonts-liberation)
# ./run.sh web: Mono's ASP.NET through Debian's FastCGI server behind lighttpd (Debian's xsp4 4.2 no longer starts on Mono 6.8)
[[ ${1:-} == web ]] && { command -v fastcgi-mono-server4 >/dev/null || need+=(mono-fastcgi-server4); command -v lighttpd >/dev/null || need+=(lighttpd); }
if ((${#need[@]})); then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}" >/dev/null
fi

# The designers' font, Tahoma: Wine's, in a folder fontconfig reads only when told (Arial is Liberation Sans); a control
# with no font of its own takes Mono's "Microsoft Sans Serif", Liberation Sans here (Arial's widths), not the wider DejaVu Sans
export FONTCONFIG_FILE="$build/fonts.conf"
echo '<fontconfig><include>/etc/fonts/fonts.conf</include><dir>/usr/share/wine/fonts</dir>' \
  '<alias><family>Microsoft Sans Serif</family><prefer><family>Liberation Sans</family></prefer></alias></fontconfig>' > "$FONTCONFIG_FILE"

# MariaDB of its own: data folder and socket under .build, listening on 127.0.0.1 only
db="$build/mariadb"; sock="$db/mysqld.sock"; port=3306
started=0
start_db() {
  started=1
  if [[ ! -d $db/data/mysql ]]; then
    mkdir -p "$db/data"
    mysql_install_db --user=root --datadir="$db/data" --auth-root-authentication-method=normal >/dev/null
  fi
  mysqld --user=root --datadir="$db/data" --socket="$sock" --port=$port --bind-address=127.0.0.1 \
    --pid-file="$db/mysqld.pid" --log-error="$db/error.log" --skip-log-bin \
    --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci --lower-case-table-names=1 2>>"$db/error.log" &
  for _ in $(seq 60); do mysqladmin --socket="$sock" ping >/dev/null 2>&1 && break; sleep 1; done
  mysql --socket="$sock" -uroot -e "CREATE USER IF NOT EXISTS 'efa'@'127.0.0.1' IDENTIFIED BY 'efa'; GRANT ALL ON *.* TO 'efa'@'127.0.0.1' WITH GRANT OPTION;"
}
stop_db() { ((started)) && [[ -f $db/mysqld.pid ]] && kill "$(cat "$db/mysqld.pid")" 2>/dev/null || true; wait 2>/dev/null || true; }
trap stop_db EXIT
mysqladmin --socket="$sock" ping >/dev/null 2>&1 || start_db
[[ ${1:-} == db ]] && { trap - EXIT; exit 0; }   # ./run.sh db: only start MariaDB and leave it running

# Local mail server: Postfix's smtp-sink (Postfix itself left unconfigured, not the system's MTA) accepts the
# mail sent to 127.0.0.1:2525, where the seeded SMTP settings point, and keeps each message as a file in .build/correio
export PASTA_CORREIO_SMTP="$build/correio"   # read by the tests
if ! command -v smtp-sink >/dev/null; then
  echo "postfix postfix/main_mailer_type select No configuration" | debconf-set-selections
  apt-get update -qq; DEBIAN_FRONTEND=noninteractive apt-get install -y -qq --no-install-recommends postfix >/dev/null
fi
sink=
stop_mail() { [[ -n $sink ]] && kill "$sink" 2>/dev/null || true; }
trap 'stop_mail; stop_db' EXIT
if ! (exec 3<>/dev/tcp/127.0.0.1/2525) 2>/dev/null; then
  mkdir -p "$PASTA_CORREIO_SMTP"
  smtp-sink -u "$(id -un)" -d "$PASTA_CORREIO_SMTP/%Y%m%d%H%M%S." 127.0.0.1:2525 10 & sink=$!
fi

dotnet build Inovar.sln -c Debug -nologo -v q

if [[ ${1:-} == test ]]; then
  runner=$(ls -d ~/.nuget/packages/xunit.runner.console/*/tools/net472 | tail -n 1)
  cd tests/EducacaoFormacaoAdultos.Tests/bin/Debug/net48
  xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner/xunit.console.exe" EducacaoFormacaoAdultos.Tests.dll -parallel none
elif [[ ${1:-} == web ]]; then
  # the page Recaptcha/Recaptcha.aspx on http://127.0.0.1:8080, with the program's settings and assemblies (bin)
  web="$build/web"; mkdir -p "$web/Recaptcha"; ln -sfn "$top/src/bin/Debug/net48" "$web/bin"
  cp src/bin/Debug/net48/EducacaoFormacaoAdultos.exe.config "$web/web.config"; cp src/Recaptcha/Recaptcha.aspx "$web/Recaptcha/"
  printf '%s\n' 'server.modules = ("mod_fastcgi")' "server.document-root = \"$web\"" 'server.bind = "127.0.0.1"' 'server.port = 8080' \
    'fastcgi.server = ("" => (("host" => "127.0.0.1", "port" => 9000, "check-local" => "disable")))' > "$web/lighttpd.conf"
  fastcgi-mono-server4 --applications="/:$web" --socket=tcp:127.0.0.1:9000 & fcgi=$!
  trap 'kill $fcgi; stop_mail; stop_db' EXIT
  lighttpd -D -f "$web/lighttpd.conf"
else
  cd src/bin/Debug/net48
  if [[ -n ${DISPLAY:-} ]]; then mono EducacaoFormacaoAdultos.exe; else xvfb-run -a -s "-screen 0 1280x1024x24" mono EducacaoFormacaoAdultos.exe; fi
fi
