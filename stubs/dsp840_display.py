#!/usr/bin/env python3
"""Stand-in for the DSP840 pole display (2 rows x 20 columns) on its serial cable.

A pseudo-terminal plays the cable: its far end is linked as /dev/ttyACM0 (so DSP840 Utility
lists it first, before /dev/ttyS0) and the link is removed when this ends. Bytes that arrive
together are one command; each is printed in hex with what it is, and answered the way the
program waits for: ACK after a group-A frame, SOH text ETB for Get message, a version text for
the firmware version. Plain text is kept as the text on display. The firmware loader answers
<Esc>Load / 'x', XA, (T)PX / (T)ZX and takes the image by XMODEM (checksum or CRC).
--silent: no answer to group-A frames, to see the program's FAILURE path.
"""
import os, pty, select, signal, sys, tempfile, tty

LINK = "/dev/ttyACM0"
ACK, NAK, SOH, EOT, ETB, ESC, US = 6, 21, 1, 4, 23, 27, 31
VERSION = b"DSP840 stand-in V1.00"
GROUP_A = {'B': "set baud rate and parity", 'I': "set international code table", 'S': "save message to layer",
           'P': "set cursor position", 'C': "clear display area", 'D': "demo saved message (layer, mode)",
           'T': "get message", 'V': "firmware version", 'O': "show message mode at reboot"}
ESC_B = {b'@': "initialize display", b'R': "international character set", b't': "code page",
         b'=': "peripheral device", b'Z': "switch command group", b'G': "printer on", b'S': "printer off"}
US_B = {b'C': "cursor display", b'E': "blink speed", b'r': "reverse character", b'@': "self test",
        b'\n': "cursor up", b'\r': "cursor to right end", b'B': "cursor to bottom right end",
        b'$': "cursor to column, row", b'\x01': "over-write mode", b'\x02': "vertical scroll mode",
        b'\x03': "horizontal scroll mode"}
CODES = {8: "cursor left", 9: "cursor right", 10: "cursor down", 11: "cursor home", 12: "clear screen",
         13: "cursor to left end", 24: "clear cursor line"}


def crc16(data):
    crc = 0
    for b in data:
        crc ^= b << 8
        for _ in range(8):
            crc = ((crc << 1) ^ 0x1021 if crc & 0x8000 else crc << 1) & 0xFFFF
    return crc


class Display:
    def __init__(self, silent):
        self.silent, self.text, self.loader, self.xmodem = silent, b"", False, False
        self.image, self.block = bytearray(), 1

    def handle(self, data):
        """Returns (what it is, reply)."""
        if self.xmodem:
            return self.packet(data)
        if data == b"\x1bLoad" or data == b"x":
            self.loader = True
            return "firmware loader mode", b">"
        if self.loader and data == b"XA\r":
            print("  erasing")
            return "erase firmware", b">"
        if self.loader and data.lstrip(b"T") in (b"PX\r\n", b"ZX\r\n"):
            self.xmodem, self.image, self.block = True, bytearray(), 1
            return "begin upload (%s)" % ("encrypted" if b"P" in data else "not encrypted"), bytes([ord('C'), NAK])
        if self.loader and data == b"R\r":
            self.loader = False
            return "reset", b""
        if data[:2] == bytes([EOT, SOH]) and data[-1:] == bytes([ETB]):
            letter = chr(data[2])
            reply = {'T': bytes([SOH]) + self.text + bytes([ETB]), 'V': VERSION}.get(letter, bytes([ACK]))
            return "group A '%s' %s" % (letter, GROUP_A.get(letter, "?")), b"" if self.silent else reply
        if data[:1] == bytes([ESC]) and data[1:2] in ESC_B:
            return "group B ESC %s" % ESC_B[data[1:2]], b""
        if data[:1] == bytes([US]) and data[1:2] in US_B:
            return "group B US %s" % US_B[data[1:2]], b""
        if len(data) == 1:
            return "ASCII code %d %s" % (data[0], CODES.get(data[0], "")), b""
        self.text = data
        return "text %r" % data.decode("latin-1"), b""

    def packet(self, data):
        if data == bytes([EOT]):
            self.xmodem = False
            fd, path = tempfile.mkstemp(prefix="dsp840-firmware-", suffix=".bin")
            os.write(fd, self.image)
            os.close(fd)
            return "end of transfer, %d bytes written to %s" % (len(self.image), path), bytes([ACK]) + b">"
        body = data[3:131]
        if len(data) == 132:
            good, kind = sum(body) & 0xFF == data[131], "checksum"
        else:
            good, kind = len(data) == 133 and crc16(body) == data[131] << 8 | data[132], "CRC"
        good = good and data[0] == SOH and data[1] == self.block & 0xFF and data[2] == 255 - data[1]
        if good:
            self.image += body
            self.block += 1
        return "XMODEM block %d (%s) %s" % (data[1], kind, "good" if good else "bad"), bytes([ACK if good else NAK])


def main():
    master, slave = pty.openpty()
    tty.setraw(slave)
    if os.path.lexists(LINK):
        os.unlink(LINK)
    os.symlink(os.ttyname(slave), LINK)
    print("DSP840 display stand-in on %s (%s)" % (LINK, os.ttyname(slave)), flush=True)
    display = Display("--silent" in sys.argv)
    signal.signal(signal.SIGTERM, lambda *args: sys.exit(0))
    try:
        while True:
            select.select([master], [], [])
            data = os.read(master, 4096)
            while select.select([master], [], [], 0.03)[0]:
                data += os.read(master, 4096)
            what, reply = display.handle(data)
            print("%s  %s" % (data.hex(" "), what), flush=True)
            if reply:
                os.write(master, reply)
    except KeyboardInterrupt:
        pass
    finally:
        os.unlink(LINK)


if __name__ == "__main__":
    main()
