#!/usr/bin/env bash
# Builds the solution and runs the tests under Mono; the runner's last line is "N passed, N failed".
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build Expertis.sln -v:q -nologo -clp:ErrorsOnly
# Each test assembly runs in a process of its own, as each family's screens would in a session of
# their own: no Shell, timer or shared state of one family's tests reaches another's. The closing
# line adds up the assemblies' own closing lines.
# An assembly that runs past 15 minutes (a window left waiting) is stopped: its log so far is printed
# and it counts as failed.
# The tests put certificates in the user's stores and take them out again, and the screens keep the
# user's layouts, panel sizes and last records, and Mono's file dialog its last folder, in the user's
# folder: they run with a HOME of their own, made for the run, so that what the user's folder holds
# (a store folder "MY" an older build left beside "My", into which Mono under MONO_IOMAP=all writes
# while it lists "My"; a last folder since removed, on which the file dialog waits) neither hides
# their certificates nor holds their screens, and is not changed by them.
home=$(mktemp -d); trap 'rm -rf "$home"' EXIT; export HOME="$home"
# Mono's crash report after a crash in native code waits until the timeout: the run is stopped as soon
# as its log shows the crash, so that the crash costs seconds and not the assembly's 15 minutes.
run() {  # assembly, log
  if command -v xvfb-run >/dev/null; then xvfb-run -a timeout -k 30 900 mono bin/TestRunner.exe "$1"; else timeout -k 30 900 mono bin/TestRunner.exe "$1"; fi > "$2" 2>&1 &
  local pid=$!
  while kill -0 "$pid" 2>/dev/null; do
    if grep -q "^Got a SIG" "$2"; then stop_mono "$pid"; fi
    sleep 5
  done
  wait "$pid" || true
}
stop_mono() {  # the Mono processes under a process
  local c
  for c in $(pgrep -P "$1" || true); do stop_mono "$c"; done
  case "$(ps -o comm= -p "$1" || true)" in mono*) kill -KILL "$1" 2>/dev/null || true;; esac
}
passed=0; failed=0
for t in bin/*.Tests.dll; do
  log=$(mktemp)
  run "$t" "$log"
  # Mono's System.Drawing (libgdiplus) now and then frees a font twice from the finalizer thread; Mono
  # then stops in its crash report, and run() stops it. And now and then the X display that xvfb-run
  # started for the assembly can't be opened by its first window (WinForms' X driver then fails in its
  # type initializer, and every test of the assembly with it). Such a run is printed and the assembly
  # run again, on a display of its own, without the tests that passed before the crash (their changes
  # to the data are kept, and the tests after them count on those).
  p0=0
  if grep -q "^Got a SIG\|type initializer for 'System.Windows.Forms.WindowsFormsSynchronizationContext'" "$log"; then
    cat "$log"; echo "$t: Mono crashed in native code or found no display, run again" >&2
    sed -n 's/^PASS //p' "$log" > "$log.done"; p0=$(wc -l < "$log.done")
    TEST_DONE="$log.done" run "$t" "$log"
  fi
  cat "$log"
  read -r p f < <(sed -n 's/^\([0-9]*\) passed, \([0-9]*\) failed.*/\1 \2/p' "$log" | tail -1) || true
  rm -f "$log" "$log.done"
  if [ -z "${p:-}" ]; then echo "$t: no closing line" >&2; f=1; p=0; fi
  passed=$((passed + p0 + p)); failed=$((failed + f))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
