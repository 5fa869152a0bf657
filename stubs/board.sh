# Shell functions shared by stubs/start and tests/run (source this file).
# board_up DIR COMx ADDR: a pseudo-terminal pair (socat) with one end linked as DIR/COMx, where the
# program opens it, and the board stand-in answering on the other end as firmware address ADDR.
# mono_config DIR: DIR/mono.config, the system's Mono config with MonoPosixHelper's set_signal
# (DTR/RTS, which a pty has not) pointed at a harmless entry, so that SerialPort.Open works on a pty.
stubs=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)

board_up() {
    socat pty,raw,echo=0,link="$1/$2" pty,raw,echo=0,link="$1/board$2" &
    for _ in $(seq 50); do [ -e "$1/board$2" ] && break; sleep 0.1; done
    mono "$stubs/BoardStandIn/bin/Release/net48/BoardStandIn.exe" "$3" "$1/board$2" &
}

mono_config() {
    sed 's|<dllmap dll="MonoPosixHelper" target="\$mono_libdir/libMonoPosixHelper.so" os="!windows" */>|<dllmap dll="MonoPosixHelper" target="$mono_libdir/libMonoPosixHelper.so" os="!windows"><dllentry dll="libMonoPosixHelper.so" name="set_signal" target="get_bytes_in_buffer"/></dllmap>|' /etc/mono/config > "$1/mono.config"
    grep -q 'name="set_signal"' "$1/mono.config"
}
