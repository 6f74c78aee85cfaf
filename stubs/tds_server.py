#!/usr/bin/env python3
"""Stand-in for SQL Server, for the eVAT settings kept in a database (AppSettings.Load/Save with a
connection string, Utils.Initparams(connection, command)).

It speaks just enough of the TDS protocol for Mono's System.Data.SqlClient: PRELOGIN answered
without encryption, LOGIN7 accepted only for the login and password it was started with, a SQL
batch "SELECT <column> FROM <table> ..." answered with one row holding the value stored for that
table (no row when none), and the RPC that carries @navonlineparam ("UPDATE <table> ..." or
"INSERT INTO <table> ...") storing that value for the table it names. Values live in memory.
Python 3 standard library only; it listens on 127.0.0.1 only.

    python3 stubs/tds_server.py --port 14330 --login evat --password Titok-123
"""
import argparse
import re
import socketserver
import struct
import threading

PRELOGIN, LOGIN7, SQL_BATCH, RPC, REPLY = 0x12, 0x10, 0x01, 0x03, 0x04
COLLATION = bytes([0x09, 0x04, 0xD0, 0x00, 0x34])   # Latin1_General_CI_AS
PACKET_SIZE = 4096
NVARCHAR, XML = 0xE7, 0xF1


def b_varchar(text):
    return bytes([len(text)]) + text.encode("utf-16-le")


def token(kind, body):
    return bytes([kind]) + struct.pack("<H", len(body)) + body


def done(status=0, command=0, count=0, kind=0xFD):
    return struct.pack("<BHHQ", kind, status, command, count)


def env_change(kind, new, old):
    return token(0xE3, bytes([kind]) + new + old)


def error(number, message, severity=14):
    body = struct.pack("<iBB", number, 1, severity) + struct.pack("<H", len(message)) + message.encode("utf-16-le")
    return token(0xAA, body + b_varchar("evat-tds") + b_varchar("") + struct.pack("<i", 1))


def plp(data):
    return struct.pack("<Q", len(data)) + (struct.pack("<I", len(data)) + data if data else b"") + struct.pack("<I", 0)


class Reader:
    def __init__(self, data, pos=0):
        self.data, self.pos = data, pos

    def take(self, n):
        chunk = self.data[self.pos:self.pos + n]
        self.pos += n
        return chunk

    def unpack(self, fmt):
        return struct.unpack(fmt, self.take(struct.calcsize(fmt)))[0]

    def plp(self):
        total = self.unpack("<Q")
        if total == 0xFFFFFFFFFFFFFFFF:
            return None
        parts = []
        while True:
            size = self.unpack("<I")
            if size == 0:
                return b"".join(parts)
            parts.append(self.take(size))

    def value(self):
        """One RPC parameter's type and value: the string types that the client sends here."""
        kind = self.unpack("<B")
        if kind == NVARCHAR:
            size = self.unpack("<H")
            self.take(5)
            if size == 0xFFFF:
                data = self.plp()
            else:
                length = self.unpack("<H")
                data = None if length == 0xFFFF else self.take(length)
            return None if data is None else data.decode("utf-16-le")
        if kind == XML:
            if self.unpack("<B"):
                raise ValueError("XML schema collections are not supported")
            data = self.plp()
            return None if data is None else data.decode("utf-16-le").lstrip("\ufeff")
        raise ValueError("unsupported parameter type 0x%02x" % kind)


def skip_headers(data):
    """The position after ALL_HEADERS at the start of a SQL batch or RPC."""
    return struct.unpack("<I", data[:4])[0]


class Handler(socketserver.BaseRequestHandler):
    def read_message(self):
        kind, payload = None, b""
        while True:
            header = self.recv(8)
            if len(header) < 8:
                return None, None
            kind, status, length = header[0], header[1], struct.unpack(">H", header[2:4])[0]
            payload += self.recv(length - 8)
            if status & 0x01:
                return kind, payload

    def recv(self, n):
        data = b""
        while len(data) < n:
            chunk = self.request.recv(n - len(data))
            if not chunk:
                break
            data += chunk
        return data

    def send(self, payload, kind=REPLY):
        chunks = [payload[i:i + PACKET_SIZE - 8] for i in range(0, len(payload), PACKET_SIZE - 8)] or [b""]
        for number, chunk in enumerate(chunks, 1):
            last = number == len(chunks)
            self.request.sendall(struct.pack(">BBHHBB", kind, 1 if last else 0, len(chunk) + 8, 0, number % 256, 0) + chunk)

    def handle(self):
        while True:
            kind, payload = self.read_message()
            if kind is None:
                return
            if kind == PRELOGIN:
                self.send(self.prelogin())
            elif kind == LOGIN7:
                reply, accepted = self.login(payload)
                self.send(reply)
                if not accepted:
                    return
            elif kind == SQL_BATCH:
                self.send(self.batch(payload[skip_headers(payload):].decode("utf-16-le")))
            elif kind == RPC:
                self.send(self.rpc(payload))
            else:
                self.send(error(50000, "Nem támogatott TDS üzenet: 0x%02x" % kind, 16) + done(0x0002))

    def prelogin(self):
        options = [(0x00, bytes([15, 0, 0x07, 0xD0, 0, 0])), (0x01, bytes([0x02])), (0x02, b"\x00"), (0x03, b""), (0x04, b"\x00")]
        offset, head, body = 5 * len(options) + 1, b"", b""
        for option, data in options:
            head += struct.pack(">BHH", option, offset + len(body), len(data))
            body += data
        return head + b"\xff" + body

    def login(self, data):
        def field(at):
            offset, length = struct.unpack("<HH", data[at:at + 4])
            return data[offset:offset + 2 * length]
        user = field(40).decode("utf-16-le")
        password = bytes(((b ^ 0xA5) >> 4) | (((b ^ 0xA5) & 0x0F) << 4) for b in field(44)).decode("utf-16-le")
        if (user, password) != (self.server.login, self.server.password):
            return error(18456, "Login failed for user '%s'." % user) + done(0x0002), False
        version = b"\x74\x00\x00\x04"
        ack = token(0xAD, b"\x01" + version + b_varchar("eVAT TDS stand-in") + b"\x0f\x00\x07\xd0")
        extension = b"\xae\xff" if data[27] & 0x10 else b""
        return (env_change(1, b_varchar("evat"), b_varchar("master"))
                + env_change(7, bytes([5]) + COLLATION, b"\x00")
                + env_change(4, b_varchar(str(PACKET_SIZE)), b_varchar(str(PACKET_SIZE)))
                + ack + extension + done()), True

    def batch(self, sql):
        match = re.search(r"^\s*select\s+(?:top\s*\(?\s*\d+\s*\)?\s+)?\[?(\w+)\]?\s+from\s+([\w.\[\]]+)", sql, re.I)
        if not match:
            return error(102, "A stand-in csak 'SELECT <oszlop> FROM <tábla>' lekérdezést ismer: " + sql, 15) + done(0x0002)
        column, table = match.group(1), match.group(2).strip("[]").lower()
        metadata = b"\x81" + struct.pack("<H", 1) + struct.pack("<IH", 0, 0x0001) + bytes([NVARCHAR]) + b"\xff\xff" + COLLATION + b_varchar(column)
        with self.server.lock:
            value = self.server.values.get(table)
        if value is None:
            return metadata + done(0x0010, 0xC1, 0)
        return metadata + b"\xd1" + plp(value.encode("utf-16-le")) + done(0x0010, 0xC1, 1)

    def rpc(self, data):
        reader = Reader(data, skip_headers(data))
        name_length = reader.unpack("<H")
        if name_length == 0xFFFF:
            reader.unpack("<H")
        else:
            reader.take(2 * name_length)
        reader.unpack("<H")
        params = []
        while reader.pos < len(data):
            name = reader.take(2 * reader.unpack("<B")).decode("utf-16-le")
            reader.unpack("<B")
            params.append((name, reader.value()))
        statement = params[0][1] if params else ""
        value = next((v for n, v in params if n.lower() == "@navonlineparam"), None)
        match = re.search(r"\b(?:update|into)\s+([\w.\[\]]+)", statement or "", re.I)
        if not match or value is None:
            return error(50000, "A stand-in csak a @navonlineparam értékét tároló UPDATE/INSERT utasítást ismeri", 16) + done(0x0002, kind=0xFE)
        with self.server.lock:
            self.server.values[match.group(1).strip("[]").lower()] = value
        return done(0x0010, 0xC5, 1, kind=0xFF) + struct.pack("<Bi", 0x79, 0) + done(0, 0xE0, 0, kind=0xFE)


class Server(socketserver.ThreadingTCPServer):
    daemon_threads = True
    allow_reuse_address = True


def main():
    parser = argparse.ArgumentParser(description=__doc__.splitlines()[0])
    parser.add_argument("--port", type=int, default=14330)
    parser.add_argument("--login", required=True)
    parser.add_argument("--password", required=True)
    args = parser.parse_args()
    server = Server(("127.0.0.1", args.port), Handler)
    server.login, server.password, server.values, server.lock = args.login, args.password, {}, threading.Lock()
    print("SQL Server stand-in on 127.0.0.1,%d" % args.port, flush=True)
    server.serve_forever()


if __name__ == "__main__":
    main()
