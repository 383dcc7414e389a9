# Sourced by test.sh and start.sh. Mono's SerialPort.Open sets the DTR line, which a
# pseudo-terminal lacks, and fails there with "Inappropriate ioctl for device": this makes Mono's
# own configuration with one line added, which answers MonoPosixHelper's set_signal with libc's
# isatty. MONO_IOMAP=all lets the program's paths with backslashes stand.
mkdir -p obj
sed '/<dllmap dll="MonoPosixHelper"/i <dllmap dll="MonoPosixHelper" os="!windows"><dllentry dll="libc.so.6" name="set_signal" target="isatty"/></dllmap>' \
    /etc/mono/config > obj/mono-config
export MONO_CONFIG="$PWD/obj/mono-config" MONO_IOMAP=all
