#!/usr/bin/env python3
"""Stand-in for the Windows shell: cmd.exe (/c LINE, /k, batch files), findstr.exe, and the
shell's "open" of a data file, folder or web address (`start X`, `cmd /c log.txt`).

`cmd /c LINE` runs the line as cmd.exe would: Mono has already split it into arguments (quotes
removed), so they are joined again (those with spaces re-quoted) and parsed Windows-style: words,
`|`, `&`, `&&`, `||`, `>`, `>>`, `<`, `2>&1`, `>nul`. adb, fastboot (../phone.py) and findstr run
in this process; other programs are looked up on PATH with stubs/bin first. Batch files (.bat,
.cmd) run line by line: `@`, echo [on|off|.], rem, ::, labels and goto, if, set, set /p, %VAR%,
%0-%9, %~dp0, pause, choice /t N /d X /n, timeout, call, exit [/b], cd, chcp, title, start.
Lines read for `pause`, `set /p` and `cmd /k` come from standard input; at its end (or after
CMD_STDIN_TIMEOUT seconds, default 3, without input when it is not a terminal) they get nothing.
"Opening" prints `open: X` (and appends X to the file CMD_OPEN_LOG when that is set).
"""
import io, os, random, re, select, shutil, subprocess, sys, time

sys.path.insert(0, os.path.dirname(os.path.abspath(__file__)))
import phone  # noqa: E402

BIN = os.path.join(os.path.dirname(os.path.abspath(__file__)), "bin")
NL = "\r\n"
OP = re.compile(r"\d?>>?&\d|\d?>>?|<|\|\||\||&&|&")


class Tok:
    def __init__(self, op, text, raw, quoted, start, end):
        self.op, self.text, self.raw, self.quoted, self.start, self.end = op, text, raw, quoted, start, end


def tokenize(line):
    """Windows-style words (quotes removed, ^ escapes) and operators, with their positions."""
    toks, i, n = [], 0, len(line)
    while i < n:
        if line[i] in " \t":
            i += 1
            continue
        m = OP.match(line, i)
        if m:
            toks.append(Tok(True, m.group(), m.group(), False, i, m.end()))
            i = m.end()
            continue
        start, text, q, quoted = i, [], False, False
        while i < n:
            c = line[i]
            if c == '"':
                q, quoted = not q, True
            elif not q and c in " \t|&<>":
                break
            elif not q and c == "^" and i + 1 < n:
                i += 1
                text.append(line[i])
            else:
                text.append(c)
            i += 1
        toks.append(Tok(False, "".join(text), line[start:i], quoted, start, i))
    return toks


def w(f, s):
    f.write(s.encode("utf-8"))
    if f in (sys.stdout.buffer, sys.stderr.buffer):
        f.flush()


def has_fd(f):
    try:
        return f is not None and f.fileno() >= 0
    except (AttributeError, ValueError, io.UnsupportedOperation):
        return False


def flush(*fs):
    for f in fs:
        try:
            f.flush()
        except (AttributeError, ValueError, OSError):
            pass


def findstr(args, inp, out, err):
    """findstr [/i /v /n /b /e /x /l /r /m] [/c:STRING] ["WORD WORD"] [FILE...]"""
    opts, pats, i = set(), [], 0
    while i < len(args) and args[i].startswith("/") and len(args[i]) > 1:
        a = args[i][1:]
        if a[:2].lower() == "c:":
            pats.append(a[2:])
            opts.add("c")
        else:
            opts.update(a.lower())
        i += 1
    rest = args[i:]
    if "c" not in opts:
        if not rest:
            w(err, "FINDSTR: 错误的命令行" + NL)
            return 2
        pats, rest = rest[0].split(), rest[1:]
    literal = "l" in opts or ("c" in opts and "r" not in opts)

    def regex(p):   # findstr's little regex language: . * ^ $ [class] \x
        out_, j = "", 0
        while j < len(p):
            c = p[j]
            k = p.find("]", j + 1) if c == "[" else -1
            if c == "\\" and j + 1 < len(p):
                out_, j = out_ + re.escape(p[j + 1]), j + 2
            elif k > 0:
                out_, j = out_ + p[j:k + 1], k + 1
            else:
                out_, j = out_ + (c if c in ".*^$" else re.escape(c)), j + 1
        return out_
    rx = [re.compile(("^" if opts & {"b", "x"} else "") + (re.escape(p) if literal else regex(p)) + ("$" if opts & {"e", "x"} else ""),
                     re.I if "i" in opts else 0) for p in pats]
    sources = []
    for f in rest or [None]:
        try:
            sources.append((f, inp.read() if f is None and inp else open(f.replace("\\", "/"), "rb").read() if f else b""))
        except OSError:
            w(err, f"FINDSTR: 无法打开 {f}" + NL)
    found = False
    for name, data in sources:
        for n, line in enumerate(data.splitlines(True), 1):
            if any(r.search(line.rstrip(b"\r\n").decode("utf-8", "replace")) for r in rx) != ("v" in opts):
                found = True
                if "m" in opts and name:
                    w(out, name + NL)
                    break
                pre = (f"{name}:" if len(sources) > 1 else "") + (f"{n}:" if "n" in opts else "")
                out.write(pre.encode() + (line if line.endswith(b"\n") else line + b"\r\n"))
    return 0 if found else 1


class Shell:
    def __init__(self):
        self.env = dict(os.environ)
        self.env["PATH"] = BIN + os.pathsep + self.env.get("PATH", "")
        self.inp = sys.stdin.buffer if sys.stdin else io.BytesIO()
        self.out, self.err = sys.stdout.buffer, sys.stderr.buffer
        self.echo, self.errorlevel, self.quit = True, 0, None
        self.line, self.stop = "", 0

    # ---- variables and input
    def getvar(self, name):
        up = name.upper()
        v = next((v for k, v in self.env.items() if k.upper() == up), None)
        if v is not None:
            return v
        return {"CD": os.getcwd, "ERRORLEVEL": lambda: str(self.errorlevel), "RANDOM": lambda: str(random.randint(0, 32767)),
                "DATE": lambda: time.strftime("%Y/%m/%d ") + "周" + "一二三四五六日"[time.localtime().tm_wday],
                "TIME": lambda: time.strftime("%H:%M:%S.00")}.get(up, lambda: None)()

    def setvar(self, name, value):
        for k in [k for k in self.env if k.upper() == name.upper()]:
            del self.env[k]
        if value:
            self.env[name] = value

    def expand(self, s, frame):
        def rep(m):
            if m.group() == "%%":
                return "%" if frame else "%%"
            if m.group("arg"):
                if not frame:
                    return m.group()
                a = frame["args"]
                if m.group("arg") == "*":
                    return " ".join(a[1:])
                v = a[int(m.group("arg"))] if int(m.group("arg")) < len(a) else ""
                mods = m.group("mods")
                if mods is None:
                    return v
                v = v.strip('"')
                if not mods:
                    return v
                p = os.path.abspath(v.replace("\\", "/"))
                stem, ext = os.path.splitext(os.path.basename(p))
                return "".join({"f": p, "d": "", "p": os.path.dirname(p) + "/", "n": stem, "x": ext}[c] for c in mods if c != "f" or mods == "f")
            v = self.getvar(m.group("var"))
            return v if v is not None else ("" if frame else m.group())
        return re.sub(r"%%|%(?:~(?P<mods>[fdpnx]*))?(?P<arg>[0-9*])|%(?P<var>[^%\s=][^%]*?)%", rep, s)

    def read_line(self):
        flush(self.out, self.err, sys.stdout.buffer)
        try:
            tty = os.isatty(0)
        except OSError:
            return None
        wait, buf = (None if tty else float(os.environ.get("CMD_STDIN_TIMEOUT", "3"))), b""
        while True:
            try:
                if wait is not None and not select.select([0], [], [], wait)[0]:
                    break
                c = os.read(0, 1)
            except OSError:
                break
            if not c or c == b"\n":
                if c:
                    return buf.rstrip(b"\r").decode("utf-8", "replace")
                break
            buf += c
        return buf.decode("utf-8", "replace") if buf else None

    def open(self, target, out):
        w(out, f"open: {target}{NL}")
        if os.environ.get("CMD_OPEN_LOG"):
            with open(os.environ["CMD_OPEN_LOG"], "a", encoding="utf-8") as f:
                f.write(target + "\n")
        return 0

    # ---- lines, pipelines, commands
    def run_line(self, s, frame):
        s = s.lstrip()
        if s.startswith("@"):
            s = s[1:].lstrip()
        low = s.lower()
        if not s or low.startswith("::") or (low.startswith("rem") and low[3:4] in ("", " ", "\t")):
            return self.errorlevel
        return self.run_tokens(tokenize(s), s, frame)

    def run_tokens(self, toks, line, frame):
        if toks and not toks[0].op and toks[0].text.lower() == "if":
            ok, rest = self.condition(toks[1:])
            if ok is None:
                w(self.err, "命令语法不正确。" + NL)
                return 1
            return self.run_tokens(rest, line, frame) if ok else self.errorlevel
        if toks and not toks[0].op and toks[0].raw.startswith("(") and toks[-1].raw.endswith(")"):   # a one-line ( block )
            inner = line[toks[0].start + 1:toks[-1].end - 1]
            return self.run_tokens(tokenize(inner), inner, frame)
        rc, cond, cur = self.errorlevel, "&", []
        for t in toks + [Tok(True, "&", "", False, len(line), len(line))]:
            if t.op and t.text in ("&", "&&", "||"):
                if cur and (cond == "&" or (cond == "&&") == (rc == 0)):
                    rc = self.errorlevel = self.pipeline(cur, t.start, line, frame)
                cond, cur = t.text, []
                if self.quit is not None or (frame and (frame["exit"] or frame["goto"])):
                    break
            else:
                cur.append(t)
        return rc

    def condition(self, toks):
        neg, ci = False, False
        while toks and not toks[0].op and toks[0].text.lower() in ("not", "/i"):
            neg, ci = neg or toks[0].text.lower() == "not", ci or toks[0].text.lower() == "/i"
            toks = toks[1:]
        if len(toks) < 2:
            return None, []
        kind = toks[0].text.lower()
        if kind == "exist":
            return os.path.exists(toks[1].text.replace("\\", "/")) != neg, toks[2:]
        if kind == "errorlevel":
            return (toks[1].text.isdigit() and self.errorlevel >= int(toks[1].text)) != neg, toks[2:]
        if kind == "defined":
            return (self.getvar(toks[1].text) is not None) != neg, toks[2:]
        if "==" in toks[0].raw:
            left, _, right = toks[0].raw.partition("==")
            rest = toks[1:]
            if not right and toks[1].raw:
                right, rest = toks[1].raw, toks[2:]
        elif toks[1].raw == "==" and len(toks) > 2:
            left, right, rest = toks[0].raw, toks[2].raw, toks[3:]
        else:
            return None, []
        return ((left.lower() == right.lower()) if ci else (left == right)) != neg, rest

    def pipeline(self, toks, end, line, frame):
        segs, cur = [], []
        for t in toks:
            if t.op and t.text == "|":
                segs.append((cur, t.start))
                cur = []
            else:
                cur.append(t)
        segs.append((cur, end))
        data, rc = b"", None
        for k, (seg, send) in enumerate(segs):
            last = k == len(segs) - 1
            pipe = None if last else io.BytesIO()
            inp, out, err = (self.inp if k == 0 else io.BytesIO(data)), (self.out if last else pipe), self.err
            words, opened, i = [], [], 0
            try:
                while i < len(seg):
                    t = seg[i]
                    if not t.op:
                        words.append(t)
                    else:
                        m = re.fullmatch(r"(\d?)(>>?|<)(?:&(\d))?", t.text)
                        fd = int(m.group(1) or (0 if m.group(2) == "<" else 1))
                        if m.group(3):
                            tgt = {0: inp, 1: out, 2: err}[int(m.group(3))]
                        else:
                            name = seg[i + 1].text if i + 1 < len(seg) and not seg[i + 1].op else ""
                            i += 1
                            path = os.devnull if name.lower() in ("nul", "nul:") else name.replace("\\", "/")
                            tgt = open(path, "rb" if fd == 0 else "ab" if m.group(2) == ">>" else "wb")
                            opened.append(tgt)
                        inp, out, err = (tgt if fd == 0 else inp), (tgt if fd == 1 else out), (tgt if fd == 2 else err)
                    i += 1
                stop = min([t.start for t in seg if t.op] + [send])
                rc = self.command(words, line, stop, frame, inp, out, err)
            except OSError:
                w(err, "系统找不到指定的路径。" + NL)
                rc = 1
            finally:
                for f in opened:
                    f.close()
            data = pipe.getvalue() if pipe else b""
        return self.errorlevel if rc is None else rc

    def command(self, words, line, stop, frame, inp, out, err, start=False):
        if not words:
            return None
        self.line, self.stop = line, stop
        w0 = words[0]
        name, low, tail, args = w0.text, w0.text.lower(), line[w0.end:stop], [x.text for x in words[1:]]
        if low.startswith("echo") and low[4:5] and low[4] in ".,:;(/+[]\\=":
            return w(out, name[5:] + tail + NL)
        f = getattr(self, "b_" + low, None) if low.isalpha() else None
        if f:
            return f(words, tail, frame, inp, out, err)
        path = name.replace("\\", "/")
        base = os.path.basename(path).lower()
        base = base[:-4] if base.endswith(".exe") else base
        if base in ("adb", "fastboot", "findstr"):
            inp = inp or io.BytesIO()
            return findstr(args, inp, out, err) if base == "findstr" else phone.main([base] + args, inp, out, err)
        found = next((c for c in (path, path + ".bat", path + ".cmd") if path and os.path.exists(c)), None)
        if found and found.lower().endswith((".bat", ".cmd")) and os.path.isfile(found):
            return self.batch(found, args, inp, out, err)
        if found and (os.path.isdir(found) or not os.access(found, os.X_OK)):
            return self.open(name, out)
        exe = shutil.which(path, path=self.env["PATH"]) if path else None
        if not exe:
            if start:
                return self.open(name, out)
            w(err, f"'{name}' 不是内部或外部命令，也不是可运行的程序{NL}或批处理文件。{NL}")
            return 9009
        flush(out, err, sys.stdout.buffer, sys.stderr.buffer)
        kw = {"stdin": inp} if has_fd(inp) else {"input": inp.read() if inp else b""}
        so = out if has_fd(out) else subprocess.PIPE
        se = subprocess.STDOUT if err is out else err if has_fd(err) else subprocess.PIPE
        try:
            r = subprocess.run([exe] + args, stdout=so, stderr=se, env=self.env, **kw)
        except OSError as e:
            w(err, f"{name}: {e.strerror}{NL}")
            return 1
        if so is subprocess.PIPE:
            out.write(r.stdout)
        if se is subprocess.PIPE:
            err.write(r.stderr)
        return r.returncode

    def batch(self, path, args, inp, out, err):
        saved = self.inp, self.out, self.err
        self.inp, self.out, self.err = inp, out, err
        data = open(path, "rb").read()
        try:
            text = data.decode("utf-8-sig")
        except UnicodeDecodeError:
            text = data.decode("gbk", "replace")
        lines = text.replace("\r\n", "\n").split("\n")
        labels = {}
        for n, s in enumerate(lines):
            s = s.strip()
            if s.startswith(":") and not s.startswith("::") and len(s) > 1:
                labels.setdefault(s[1:].split()[0].lower(), n)
        frame, i = {"args": [path] + args, "goto": None, "exit": False}, 0
        while i < len(lines) and self.quit is None:
            s = lines[i].lstrip()
            i += 1
            if not s or s.startswith(":"):
                continue
            at = s.startswith("@")
            s = self.expand(s[1:].lstrip() if at else s, frame)
            if self.echo and not at:
                w(self.out, NL + os.getcwd() + ">" + s + NL)
            self.run_line(s, frame)
            if frame["exit"]:
                break
            if frame["goto"]:
                lab, frame["goto"] = frame["goto"], None
                if lab == "eof" or lab not in labels:
                    if lab != "eof":
                        w(self.err, f"系统找不到批处理标签 - {lab}{NL}")
                    break
                i = labels[lab] + 1
        self.inp, self.out, self.err = saved
        return self.errorlevel

    def interactive(self):
        while self.quit is None:
            if self.echo:
                w(self.out, os.getcwd() + ">")
            line = self.read_line()
            if line is None:
                break
            self.run_line(self.expand(line, None), None)
            if self.echo:
                w(self.out, NL)
        flush(self.out)

    # ---- built-in commands (words, raw text after the name, batch frame, streams)
    def b_echo(self, words, tail, frame, inp, out, err):
        t = tail[1:] if tail[:1] in (" ", "\t") else tail
        if not t.strip():
            return w(out, f"ECHO 处于{'打开' if self.echo else '关闭'}状态。{NL}")
        if t.strip().lower() in ("on", "off"):
            self.echo = t.strip().lower() == "on"
            return None
        w(out, t + NL)

    def b_rem(self, *a):
        return None

    def b_pause(self, words, tail, frame, inp, out, err):
        w(out, "请按任意键继续. . . ")
        self.read_line()
        w(out, NL)

    def b_set(self, words, tail, frame, inp, out, err):
        t = tail.lstrip()
        if t[:2].lower() == "/p":
            t = t[2:].lstrip()
            if t.startswith('"') and t.rstrip().endswith('"'):
                t = t.strip()[1:-1]
            name, eq, prompt = t.partition("=")
            if not eq:
                w(err, "命令语法不正确。" + NL)
                return 1
            w(out, prompt)
            v = self.read_line()
            if v is None:
                return 1
            self.setvar(name.strip(), v)
            return 0
        if t[:2].lower() == "/a":
            name, _, expr = t[2:].strip().strip('"').partition("=")
            expr = re.sub(r"[A-Za-z_]\w*", lambda m: self.getvar(m.group()) or "0", expr)
            if not re.fullmatch(r"[\d\s+\-*/%()]+", expr):
                w(err, "缺少操作数。" + NL)
                return 1
            self.setvar(name.strip(), str(int(eval(expr.replace("/", "//")))))
            return 0
        if t.startswith('"'):
            t = t[1:t.rfind('"')] if t.rfind('"') > 0 else t[1:]
        name, eq, val = t.partition("=")
        if not eq:
            hits = sorted(f"{k}={v}" for k, v in self.env.items() if k.upper().startswith(name.strip().upper()))
            if not hits:
                w(err, f"环境变量 {name.strip()} 没有定义{NL}")
                return 1
            return w(out, "".join(x + NL for x in hits))
        self.setvar(name, val)

    def b_choice(self, words, tail, frame, inp, out, err):
        a, choices, default, secs, show, msg, i = [x.text for x in words[1:]], "YN", None, None, True, "", 0
        while i < len(a):
            x = a[i].lower()
            if x == "/n":
                show = False
            elif x in ("/t", "/d", "/c", "/m") and i + 1 < len(a):
                i += 1
                if x == "/t":
                    secs = int(a[i]) if a[i].isdigit() else 0
                elif x == "/d":
                    default = a[i]
                elif x == "/c":
                    choices = a[i]
                else:
                    msg = a[i] + " "
            i += 1
        if show:
            w(out, msg + "[" + ",".join(choices.upper()) + "]?")
        if secs is not None:
            flush(out)
            time.sleep(secs)
            pick = default or ""
        else:
            pick = (self.read_line() or default or "")[:1]
        if not pick or pick.lower() not in choices.lower():
            return 255
        if show:
            w(out, pick.upper() + NL)
        return choices.lower().index(pick.lower()) + 1

    def b_timeout(self, words, tail, frame, inp, out, err):
        a = [x.text.lower() for x in words[1:]]
        n = int(a[a.index("/t") + 1]) if "/t" in a and a.index("/t") + 1 < len(a) else int(a[0]) if a and a[0].lstrip("-").isdigit() else 0
        w(out, f"{NL}等待 {n} 秒，按一个键继续 ...{NL}")
        flush(out)
        self.read_line() if n < 0 else time.sleep(n)
        return 0

    def b_cls(self, *a):
        return None

    b_title = b_cls

    def b_chcp(self, words, tail, frame, inp, out, err):
        w(out, f"活动代码页: {words[1].text if len(words) > 1 else 65001}{NL}")
        return 0

    def b_cd(self, words, tail, frame, inp, out, err):
        t = tail.strip()
        t = t[2:].strip() if t.lower().startswith("/d") else t
        t = t.strip('"').replace("\\", "/")
        if not t:
            return w(out, os.getcwd() + NL)
        try:
            os.chdir(t)
        except OSError:
            w(err, "系统找不到指定的路径。" + NL)
            return 1
        return 0

    b_chdir = b_cd

    def b_type(self, words, tail, frame, inp, out, err):
        for x in words[1:]:
            try:
                out.write(open(x.text.replace("\\", "/"), "rb").read())
            except OSError:
                w(err, "系统找不到指定的文件。" + NL)
                return 1
        return 0

    def b_exit(self, words, tail, frame, inp, out, err):
        a = [x.text.lower() for x in words[1:]]
        code = next((int(x) for x in a if x.lstrip("-").isdigit()), self.errorlevel)
        if "/b" in a and frame:
            frame["exit"] = True
        else:
            self.quit = code
        return code

    def b_goto(self, words, tail, frame, inp, out, err):
        if frame and len(words) > 1:
            frame["goto"] = words[1].text.lstrip(":").lower()

    def b_call(self, words, tail, frame, inp, out, err):
        if len(words) > 1 and not words[1].text.startswith(":"):
            return self.command(words[1:], self.line, self.stop, frame, inp, out, err)

    def b_start(self, words, tail, frame, inp, out, err):
        a = words[1:]
        while a and a[0].text.startswith("/") and len(a[0].text) > 1:
            a = a[2:] if a[0].text.lower() == "/d" else a[1:]
        if a and a[0].quoted and len(a) > 1:   # the first quoted argument is the window title
            a = a[1:]
        if not a or not a[0].text:
            return 0
        if re.match(r"[a-zA-Z][\w+.-]+:|www\.", a[0].text):
            return self.open(a[0].text, out)
        return self.command(a, self.line, self.stop, frame, inp, out, err, start=True)


def cmd_main(args):
    sh, mode, rest = Shell(), None, []
    for i, a in enumerate(args):
        if a[:2].lower() in ("/c", "/k", "/r"):
            mode, rest = ("k" if a[:2].lower() == "/k" else "c"), ([a[2:]] if a[2:] else []) + args[i + 1:]
            break
        if a.lower() == "/q":
            sh.echo = False
    if mode:
        line = " ".join(f'"{x}"' if not x or re.search(r"\s", x) else x for x in rest)
        sh.errorlevel = sh.run_line(sh.expand(line, None), None) or 0
    if mode != "c" and sh.quit is None:
        sh.interactive()
    flush(sys.stdout.buffer, sys.stderr.buffer)
    return sh.quit if sh.quit is not None else sh.errorlevel


def launch(name, args):
    """Entry of the stubs/bin programs: runs the one named `name`."""
    name = name.lower()
    name = name[:-4] if name.endswith(".exe") else name
    if name in ("adb", "fastboot", "phonectl"):
        return phone.main([name] + args)
    if name == "findstr":
        rc = findstr(args, sys.stdin.buffer if sys.stdin else io.BytesIO(), sys.stdout.buffer, sys.stderr.buffer)
        flush(sys.stdout.buffer)
        return rc
    return cmd_main(args)


if __name__ == "__main__":
    sys.exit(launch(os.path.basename(sys.argv[0]), sys.argv[1:]))
