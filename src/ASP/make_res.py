"""Writes the page's ASP.NET string resource (Win32 type 0xEBB, name 101) as a .res
file for <Win32Resource>: the parts of the view, in offset order, each padded with
spaces to the length its CreateResourceBasedLiteralControl call gives.
Usage: make_res.py VIEW DESIGNER OUT"""
import re, struct, sys

view, designer, out = sys.argv[1:4]
calls = sorted((int(o), int(n)) for o, n in
               re.findall(r"CreateResourceBasedLiteralControl\((\d+), (\d+),", open(designer).read()))
parts = re.split(r"^<%-- part \d+:.*--%>\r?\n", open(view, encoding="ascii").read(), flags=re.M)[1:]
if len(parts) != len(calls):
    sys.exit(f"{view}: {len(parts)} parts, the page has {len(calls)}")
data = b""
for i, (text, (offset, length)) in enumerate(zip(parts, calls)):
    raw = text.encode("ascii")
    if len(data) != offset or len(raw) > length:
        sys.exit(f"{view}: part {i} is {len(raw)} bytes, at most {length} fit")
    data += raw.ljust(length, b" ")

def entry(kind, name, flags, body):
    header = struct.pack("<IIHHHHIHHII", len(body), 32, 0xFFFF, kind, 0xFFFF, name, 0, flags, 0, 0, 0)
    return header + body + b"\0" * (-len(body) % 4)

with open(out, "wb") as f:
    f.write(entry(0, 0, 0, b"") + entry(0xEBB, 101, 0x30, data))
