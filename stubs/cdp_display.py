#!/usr/bin/env python3
"""Stand-in for the CDP display that RENRAVEL.CDPFirmwareController drives.

A pseudo-terminal plays the serial cable; its far end is linked at /dev/ttyCDP0 (or the path
given as the first argument), removed when this ends. Each command received is printed and
answered as the controller waits for: ESC 'V' -> an 8-character version; ESC 'F' -> '^', then
the upload: '$' -> 7 bytes ending "(?", each block (2-byte number, 128 bytes, low byte of their
sum) -> 0x7E when the sum is right, 0x00 when not; 0xFF -> '@', and the data is written to a
file whose path is printed.
"""
import os, pty, select, signal, sys, tempfile, tty

ESC, US = 0x1B, 0x1F
VERSION = b"CDP V1.0"
CODES = {0x08: "cursor left", 0x09: "cursor right", 0x0A: "cursor down", 0x0B: "cursor home",
         0x0C: "clear screen", 0x0D: "cursor to left end", 0x18: "clear cursor line"}
ESC_CODES = {ord('V'): "version check", ord('F'): "firmware download", ord('@'): "initialize display",
             ord('M'): "set start message"}
US_CODES = {0x0A: "cursor up", 0x42: "cursor to bottom", 0x0D: "cursor to right end", 0x43: "cursor display",
            0x01: "over-write mode", 0x02: "vertical scroll mode", 0x03: "horizontal scroll mode"}


class Line:
    def __init__(self, master):
        self.master, self.buffer = master, bytearray()

    def get(self):
        while not self.buffer:
            select.select([self.master], [], [])
            self.buffer += os.read(self.master, 4096)
        return self.buffer.pop(0)

    def more(self, wait=0.05):
        """Whether another byte comes within wait seconds."""
        return bool(self.buffer) or bool(select.select([self.master], [], [], wait)[0])

    def peek(self):
        b = self.get()
        self.buffer.insert(0, b)
        return b

    def put(self, data):
        os.write(self.master, data)


def show(data, what):
    print("%s  %s" % (bytes(data).hex(" "), what), flush=True)


def upload(line):
    if line.get() != ord('$'):
        return show(b"", "upload: no '$'")
    line.put(b"CDP01(?")
    show(b"$", "upload handshake")
    data = bytearray()
    while True:
        high = line.get()
        if high == 0xFF:
            break
        number = high << 8 | line.get()
        block = bytes(line.get() for _ in range(128))
        good = sum(block) & 0xFF == line.get()
        print("block %d: %s" % (number, "sum right" if good else "sum wrong"), flush=True)
        line.put(b"\x7e" if good else b"\x00")
        if good:
            data += block
    line.put(b"@")
    fd, path = tempfile.mkstemp(prefix="cdp-firmware-", suffix=".bin")
    os.write(fd, data)
    os.close(fd)
    show(b"\xff", "end of upload, %d bytes written to %s" % (len(data), path))


def serve(line):
    while True:
        b = line.get()
        if b == 0xFF:
            continue  # the rest of the end-of-upload requests
        if b == ESC:
            c = line.get()
            show([b, c], ESC_CODES.get(c, "?"))
            if c == ord('V'):
                line.put(VERSION)
            elif c == ord('F'):
                line.put(b"^")
                upload(line)
        elif b == US:
            c = line.get()
            data = [b, c] + ([line.get()] if c == 0x43 else [])
            show(data, US_CODES.get(c, "?"))
        elif b in CODES:
            show([b], CODES[b])
        else:
            text = bytearray([b])
            while line.more() and 0x20 <= line.peek() < 0xFF:
                text.append(line.get())
            show(text, "text %r" % text.decode("latin-1"))


def main():
    link = sys.argv[1] if len(sys.argv) > 1 else "/dev/ttyCDP0"
    master, slave = pty.openpty()
    tty.setraw(slave)
    if os.path.lexists(link):
        os.unlink(link)
    os.symlink(os.ttyname(slave), link)
    print("CDP display stand-in on %s (%s)" % (link, os.ttyname(slave)), flush=True)
    signal.signal(signal.SIGTERM, lambda *args: sys.exit(0))
    try:
        serve(Line(master))
    except KeyboardInterrupt:
        pass
    finally:
        os.unlink(link)


if __name__ == "__main__":
    main()
