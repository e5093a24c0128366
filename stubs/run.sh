#!/usr/bin/env bash
# Runs the command it is given beside the Model 430 controller stand-ins. It builds the C pieces
# (libmodemlines.so, preloaded so that Mono's SerialPort opens a pseudo-terminal, and
# libkernel32.so, the program's Sleep) and the controller stand-in, starts three stand-ins on
# pseudo-terminals (a plain controller, an E1218 and one in its boot loader), points the
# program's port setting MODEL430_PORTS at the plain one, runs the command, then stops them.
# MODEL430_E1218 and MODEL430_BOOTLOADER name the other two; each stand-in logs the lines it
# gets to <its path>.log. They start from a copy of controller-data.txt, MODEL430_DATA, which a
# factory reset ("$0a") reads again.
set -u
here=$(cd "$(dirname "$0")" && pwd)
run=$(mktemp -d)
gcc -shared -fPIC -O2 -o "$here/libmodemlines.so" "$here/modemlines.c" -ldl || exit 1
gcc -shared -fPIC -O2 -o "$here/libkernel32.so" "$here/kernel32.c" || exit 1
dotnet build "$here/Controller/Controller.vbproj" -nologo -v q -o "$run/controller" > "$run/build.log" || { cat "$run/build.log"; exit 1; }
cp "$here/controller-data.txt" "$run/controller-data.txt"
pids=()
for stand_in in model430: e1218:--e1218 bootloader:--bootloader; do
  name=${stand_in%%:*}
  socat pty,raw,echo=0,ignoreeof,link="$run/$name" \
    EXEC:"mono $run/controller/Controller.exe ${stand_in#*:} $run/controller-data.txt" 2> "$run/$name.log" &
  pids+=($!)
done
for name in model430 e1218 bootloader; do
  for _ in $(seq 50); do [ -e "$run/$name" ] && break; sleep 0.1; done
done
export MODEL430_PORTS="$run/model430" MODEL430_E1218="$run/e1218" MODEL430_BOOTLOADER="$run/bootloader" MODEL430_DATA="$run/controller-data.txt"
export LD_PRELOAD="$here/libmodemlines.so" LD_LIBRARY_PATH="$here${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
"$@"
rc=$?
kill "${pids[@]}" 2> /dev/null
wait 2> /dev/null
rm -rf "$run"
exit $rc
