#!/usr/bin/python3
# Stand-in for Microsoft SQL Server (not the product): a small TDS 7.4 endpoint on 127.0.0.1 that
# hands each statement to PostgreSQL and returns its rows. It serves what the add-in's
# System.Data.SqlClient sends: PRELOGIN (no encryption), LOGIN7 (user and password are passed on to
# PostgreSQL, the catalog picks the PostgreSQL database, "master" is "postgres"), SQL batches, RPC
# sp_executesql with parameters, result sets, row counts, and errors as SQL errors. Minimal T-SQL
# translation: N'..' literals, [names], identifiers matched case-insensitively (as SQL Server does)
# against the database's own tables and columns, @params, sys.databases, INFORMATION_SCHEMA.tables
# (every table in schema dbo, which names PostgreSQL's public schema), INSERT .. OUTPUT INSERTED.col.
# Usage: tds_server.py [port]   (default 1433; PostgreSQL on 127.0.0.1:5432, PGPORT overrides)
import datetime, decimal, os, re, socketserver, struct, sys
import psycopg2

PORT = int(sys.argv[1]) if len(sys.argv) > 1 else 1433
COLLATION = bytes([0x09, 0x04, 0xD0, 0x00, 0x34])  # Latin1_General_CI_AS


def bvarchar(s):
    b = s.encode('utf-16-le')
    return bytes([len(s)]) + b


def usvarchar(s):
    return struct.pack('<H', len(s)) + s.encode('utf-16-le')


def done(token, status, count=0, cmd=0xC1):
    return struct.pack('<BHHQ', token, status, cmd, count)


def error_token(number, msg, cls=16):
    body = struct.pack('<iBB', number, 1, cls) + usvarchar(msg) + bvarchar('TdsServer') + bvarchar('') + struct.pack('<i', 1)
    return bytes([0xAA]) + struct.pack('<H', len(body)) + body


def envchange(kind, new, old):
    body = bytes([kind]) + new + old
    return bytes([0xE3]) + struct.pack('<H', len(body)) + body


# ---- values sent back: the column types the schemas use ----
def column(name, oid):
    if oid in (20, 21, 23):
        ti, kind = bytes([0x26, 8 if oid == 20 else 4]), 'int8' if oid == 20 else 'int4'
    elif oid in (700, 701, 1700):
        ti, kind = bytes([0x6D, 8]), 'float'
    elif oid == 16:
        ti, kind = bytes([0x68, 1]), 'bit'
    elif oid in (1082, 1114, 1184):
        ti, kind = bytes([0x6F, 8]), 'datetime'
    else:
        ti, kind = bytes([0xE7]) + struct.pack('<H', 8000) + COLLATION, 'text'
    return struct.pack('<IH', 0, 0x0009) + ti + bvarchar(name), kind


def value(kind, v):
    if v is None:
        return b'\xff\xff' if kind == 'text' else b'\x00'
    if kind == 'int4':
        return b'\x04' + struct.pack('<i', v)
    if kind == 'int8':
        return b'\x08' + struct.pack('<q', v)
    if kind == 'float':
        return b'\x08' + struct.pack('<d', float(v))
    if kind == 'bit':
        return b'\x01' + bytes([1 if v else 0])
    if kind == 'datetime':
        if not isinstance(v, datetime.datetime):
            v = datetime.datetime(v.year, v.month, v.day)
        d = v.replace(tzinfo=None) - datetime.datetime(1900, 1, 1)
        return b'\x08' + struct.pack('<iI', d.days, round((d.seconds + d.microseconds / 1e6) * 300))
    b = str(v)[:4000].encode('utf-16-le')
    return struct.pack('<H', len(b)) + b


# ---- parameters received (RPC TYPE_INFO + value) ----
class Reader:
    def __init__(self, data, pos=0):
        self.d, self.p = data, pos

    def take(self, n):
        b = self.d[self.p:self.p + n]
        self.p += n
        return b

    def u8(self): return self.take(1)[0]
    def u16(self): return struct.unpack('<H', self.take(2))[0]
    def u32(self): return struct.unpack('<I', self.take(4))[0]

    def param(self):
        t = self.u8()
        if t in (0x26, 0x68, 0x6D, 0x6F, 0x6E, 0x24):
            self.u8()
            n = self.u8()
            b = self.take(n)
            if n == 0:
                return None
            if t == 0x26:
                return int.from_bytes(b, 'little', signed=True)
            if t == 0x68:
                return b[0] != 0
            if t == 0x6D:
                return struct.unpack('<d' if n == 8 else '<f', b)[0]
            if t == 0x6F:
                days, ticks = struct.unpack('<iI', b) if n == 8 else struct.unpack('<HH', b)
                ticks = ticks / 300 if n == 8 else ticks * 60
                return datetime.datetime(1900, 1, 1) + datetime.timedelta(days=days, seconds=ticks)
            return b.hex()
        if t in (0x6A, 0x6C):
            self.u8(); self.u8(); scale = self.u8()
            n = self.u8()
            if n == 0:
                return None
            b = self.take(n)
            v = decimal.Decimal(int.from_bytes(b[1:], 'little')).scaleb(-scale)
            return v if b[0] else -v
        if t in (0x28, 0x29, 0x2A, 0x2B):
            scale = self.u8() if t != 0x28 else 0
            n = self.u8()
            b = self.take(n)
            if n == 0 or t in (0x29, 0x2B):
                return None
            dt = datetime.datetime(1, 1, 1) + datetime.timedelta(days=int.from_bytes(b[-3:], 'little'))
            return dt + datetime.timedelta(seconds=int.from_bytes(b[:-3], 'little') / 10 ** scale) if t == 0x2A else dt
        if t in (0xE7, 0xA7, 0xEF, 0xAF, 0xA5, 0xAD):
            maxlen = self.u16()
            if t in (0xE7, 0xA7, 0xEF, 0xAF):
                self.take(5)
            if maxlen == 0xFFFF:
                total = struct.unpack('<Q', self.take(8))[0]
                if total == 0xFFFFFFFFFFFFFFFF:
                    return None
                raw = b''
                while True:
                    n = self.u32()
                    if n == 0:
                        break
                    raw += self.take(n)
            else:
                n = self.u16()
                if n == 0xFFFF:
                    return None
                raw = self.take(n)
            if t in (0xE7, 0xEF):
                return raw.decode('utf-16-le')
            if t in (0xA7, 0xAF):
                return raw.decode('latin-1')
            return bytes(raw)
        fixed = {0x30: ('<B', 1), 0x32: ('<B', 1), 0x34: ('<h', 2), 0x38: ('<i', 4), 0x7F: ('<q', 8), 0x3E: ('<d', 8), 0x3B: ('<f', 4)}
        if t in fixed:
            f, n = fixed[t]
            v = struct.unpack(f, self.take(n))[0]
            return bool(v) if t == 0x32 else v
        if t == 0x1F:
            return None
        raise ValueError('parameter type 0x%02x not served' % t)


# ---- T-SQL to PostgreSQL, only what the add-in's SQL needs ----
TOKEN = re.compile(r"(N?'(?:[^']|'')*')|(\[(?:[^\]]|\]\])*\])|(\"[^\"]*\")|(@\w+)|([A-Za-z_][A-Za-z0-9_]*)|(%)|(\s+|.)", re.S)


def translate(sql, names):
    if re.search(r'\binformation_schema\.tables\b', sql, re.I):  # its columns, as the view below names them
        names = dict(names, **{c.lower(): c for c in ('TABLE_CATALOG', 'TABLE_SCHEMA', 'TABLE_NAME', 'TABLE_TYPE')})
    out = []
    for lit, br, dq, par, ident, pct, other in TOKEN.findall(sql):
        if lit:
            out.append(lit[1:] if lit[0] in 'Nn' else lit)
        elif br:
            n = br[1:-1].replace(']]', ']')
            out.append('"%s"' % names.get(n.lower(), n).replace('%', '%%'))
        elif dq:
            out.append(dq.replace('%', '%%'))
        elif par:
            out.append('%%(%s)s' % par[1:].lower())
        elif ident:
            out.append('"%s"' % names[ident.lower()] if ident.lower() in names else ident)
        elif pct:
            out.append('%%')
        else:
            out.append(other)
    pg = ''.join(out)
    pg = re.sub(r'\bsys\.databases\b', "(select case datname when 'postgres' then 'master' else datname end as name "
                "from pg_database where not datistemplate) as databases", pg, flags=re.I)
    pg = re.sub(r'\binformation_schema\.tables\b', "(select table_catalog as \"TABLE_CATALOG\", 'dbo' as \"TABLE_SCHEMA\", "
                "table_name as \"TABLE_NAME\", case table_type when 'VIEW' then 'VIEW' else 'BASE TABLE' end as \"TABLE_TYPE\" "
                "from information_schema.tables where table_schema = 'public') as tables", pg, flags=re.I)
    pg = re.sub(r'(\bdbo|"dbo")\.', '', pg, flags=re.I)
    pg = re.sub(r'\bOUTPUT\s+INSERTED\.("?\w+"?)\s+(VALUES\b.*)$', r'\2 RETURNING \1', pg, flags=re.I | re.S)
    return pg


class Session(socketserver.BaseRequestHandler):
    def send(self, ptype, data):
        size = self.packet_size - 8
        chunks = [data[i:i + size] for i in range(0, len(data), size)] or [b'']
        for i, c in enumerate(chunks):
            last = i == len(chunks) - 1
            self.request.sendall(struct.pack('>BBHHBB', ptype, 1 if last else 0, len(c) + 8, 0, (i + 1) % 256, 0) + c)

    def receive(self):
        data, ptype = b'', None
        while True:
            head = self.recv_exact(8)
            if head is None:
                return None, None
            ptype, status, length = head[0], head[1], struct.unpack('>H', head[2:4])[0]
            data += self.recv_exact(length - 8) or b''
            if status & 1:
                return ptype, data

    def recv_exact(self, n):
        b = b''
        while len(b) < n:
            c = self.request.recv(n - len(b))
            if not c:
                return None
            b += c
        return b

    def handle(self):
        self.packet_size, self.pg, self.names = 4096, None, {}
        try:
            while True:
                ptype, data = self.receive()
                if ptype is None:
                    break
                if ptype == 0x12:
                    self.prelogin()
                elif ptype == 0x10:
                    if not self.login(data):
                        break
                elif ptype == 0x01:
                    self.batch(data)
                elif ptype == 0x03:
                    self.rpc(data)
                elif ptype == 0x06:
                    self.send(0x04, done(0xFD, 0x0020))
                else:
                    self.send(0x04, error_token(50000, 'request type 0x%02x not served' % ptype) + done(0xFD, 0x0002))
        finally:
            if self.pg is not None:
                self.pg.close()

    def prelogin(self):
        opts = [(0, bytes([11, 0, 0x0C, 0x38, 0, 0])), (1, b'\x02'), (2, b'\x00'), (3, b''), (4, b'\x00')]
        head_len = 5 * len(opts) + 1
        head, body = b'', b''
        for kind, v in opts:
            head += struct.pack('>BHH', kind, head_len + len(body), len(v))
            body += v
        self.send(0x04, head + b'\xff' + body)

    def login(self, d):
        self.packet_size = max(512, min(32767, struct.unpack('<I', d[8:12])[0]))

        def field(off):
            ib, cch = struct.unpack('<HH', d[off:off + 4])
            return d[ib:ib + 2 * cch]
        user = field(40).decode('utf-16-le')
        pw = bytes(((b ^ 0xA5) << 4 & 0xF0) | ((b ^ 0xA5) >> 4) for b in field(44)).decode('utf-16-le')
        catalog = field(68).decode('utf-16-le') or 'master'
        db = 'postgres' if catalog.lower() == 'master' else catalog
        try:
            try:
                self.pg = psycopg2.connect(host='127.0.0.1', port=int(os.environ.get('PGPORT', '5432')), dbname=db, user=user, password=pw)
            except psycopg2.OperationalError as e:
                if 'does not exist' not in str(e) or 'database' not in str(e):
                    raise
                # SQL Server catalogs are case-insensitive: look the name up without case.
                probe = psycopg2.connect(host='127.0.0.1', port=int(os.environ.get('PGPORT', '5432')), dbname='postgres', user=user, password=pw)
                cur = probe.cursor()
                cur.execute('select datname from pg_database where lower(datname) = lower(%s)', (db,))
                row = cur.fetchone()
                probe.close()
                if row is None:
                    raise
                self.pg = psycopg2.connect(host='127.0.0.1', port=int(os.environ.get('PGPORT', '5432')), dbname=row[0], user=user, password=pw)
            self.pg.autocommit = True
            cur = self.pg.cursor()
            cur.execute("select table_name from information_schema.tables where table_schema = 'public' union "
                        "select column_name from information_schema.columns where table_schema = 'public'")
            self.names = {r[0].lower(): r[0] for r in cur.fetchall()}
        except psycopg2.Error as e:
            msg = "Login failed for user '%s'. (%s)" % (user, str(e).strip().splitlines()[0] if str(e).strip() else '')
            self.send(0x04, error_token(18456, msg, 14) + done(0xFD, 0x0002))
            return False
        ack = struct.pack('<B', 1) + bytes([0x74, 0, 0, 4]) + bvarchar('Microsoft SQL Server') + bytes([11, 0, 0x0C, 0x38])
        out = envchange(1, bvarchar(catalog), bvarchar('master'))
        out += envchange(7, bytes([5]) + COLLATION, b'\x00')
        out += envchange(4, bvarchar(str(self.packet_size)), bvarchar('4096'))
        out += bytes([0xAD]) + struct.pack('<H', len(ack)) + ack + done(0xFD, 0)
        self.send(0x04, out)
        return True

    def run(self, sql, params, rpc):
        """Runs one statement; returns the response tokens, ending with a DONE(INPROC) marked MORE."""
        token = 0xFF if rpc else 0xFD
        try:
            cur = self.pg.cursor()
            cur.execute(translate(sql, self.names), params if params else None)
        except psycopg2.Error as e:
            return error_token(50000, str(e).strip().splitlines()[0]), True
        except (KeyError, ValueError, TypeError) as e:
            return error_token(50000, 'bad statement or parameter: %s' % e), True
        if cur.description is None:
            return done(token, 0x0010 | 0x0001, max(cur.rowcount, 0), 0xC3), False
        cols = [column(c.name, c.type_code) for c in cur.description]
        out = bytes([0x81]) + struct.pack('<H', len(cols)) + b''.join(c[0] for c in cols)
        n = 0
        for row in cur.fetchall():
            out += b'\xd1' + b''.join(value(c[1], v) for c, v in zip(cols, row))
            n += 1
        return out + done(token, 0x0010 | 0x0001, n), False

    def batch(self, d):
        sql = d[struct.unpack('<I', d[:4])[0]:].decode('utf-16-le')
        out, failed = self.run(sql, None, False)
        self.send(0x04, out + done(0xFD, 0x0002 if failed else 0))

    def rpc(self, d):
        r = Reader(d, struct.unpack('<I', d[:4])[0])
        if r.u16() == 0xFFFF:
            proc = r.u16()
        else:
            r.p -= 2
            proc = r.take(2 * r.u16()).decode('utf-16-le')
        r.u16()
        params = []
        while r.p < len(d):
            name = r.take(2 * r.u8()).decode('utf-16-le')
            r.u8()
            params.append((name, r.param()))
        if proc not in (10, 'sp_executesql') or not params:
            self.send(0x04, error_token(2812, 'Could not find stored procedure %s.' % proc) + done(0xFD, 0x0002))
            return
        named = {n.lstrip('@').lower(): v for n, v in params[2:]}
        out, failed = self.run(params[0][1], named, True)
        if failed:
            out += done(0xFF, 0x0002)
        self.send(0x04, out + bytes([0x79]) + struct.pack('<i', 1 if failed else 0) + done(0xFE, 0x0002 if failed else 0))


class Server(socketserver.ThreadingTCPServer):
    allow_reuse_address = True
    daemon_threads = True


if __name__ == '__main__':
    Server(('127.0.0.1', PORT), Session).serve_forever()
