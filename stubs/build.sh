# Builds the native stand-ins in this folder.
cd "$(dirname "$0")"
gcc -shared -fPIC -o libuser32.so user32.c -lX11
gcc -shared -fPIC -o libptyserial.so ptyserial.c -ldl
