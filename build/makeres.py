#!/usr/bin/env python3
"""Builds the page's Win32 string resource (.res, ID 101, type 0xEBB) from the markup file.

The markup file holds the slices of the resource in order, each after a marker line
'<!--#slice OFFSET SIZE-->'. Each slice is padded with spaces to its size, at its '<!--#pad-->'
mark or else at its end; the slices must be contiguous from offset 0.
"""
import re
import struct
import sys

source, target = sys.argv[1], sys.argv[2]
text = open(source, encoding="ascii").read()
parts = re.split(r"^<!--#slice (\d+) (\d+)-->\n", text, flags=re.M)
data = b""
for i in range(1, len(parts), 3):
    offset, size, body = int(parts[i]), int(parts[i + 1]), parts[i + 2]
    if body.endswith("\n"):
        body = body[:-1]
    if "<!--#pad-->" not in body:
        body += "<!--#pad-->"
    head, tail = body.split("<!--#pad-->")
    raw = (head + tail).encode("ascii")
    if offset != len(data):
        sys.exit(f"{source}: slice {offset} should start at {len(data)}")
    if len(raw) > size:
        sys.exit(f"{source}: slice {offset} is {len(raw)} bytes, more than its {size}")
    data += (head + " " * (size - len(raw)) + tail).encode("ascii")


def entry(res_type, res_id, flags, payload):
    header = struct.pack("<IIHHHHIHHII", len(payload), 32, 0xFFFF, res_type, 0xFFFF, res_id, 0, flags, 0, 0, 0)
    return header + payload + b"\0" * (-len(payload) % 4)


with open(target, "wb") as out:
    out.write(entry(0, 0, 0, b""))
    out.write(entry(0x0EBB, 101, 0x0030, data))
