#!/usr/bin/env python3
"""Stand-in for the Windows shell: cmd.exe (`/c LINE`, `/c FILE.bat`, `/k FILE.cmd`), findstr.exe,
and the shell's "open" of a data file, folder or web address.

`cmd /c LINE`: Mono has split the line into arguments (quotes removed), so they are joined again,
those with spaces re-quoted, and read as cmd.exe reads a line: words (double quotes group them),
`|` between commands, `>FILE` or `> FILE` after one (nul: nowhere). adb, fastboot, phonectl
(../phone.py) and findstr run in this process; other programs are looked up on PATH with
stubs/bin first. stdout and stderr go back to the caller, and so does the exit code.
Batch files run line by line, understanding the little batch the project writes: `@`, echo,
echo off, echo., rem, pause, set /p VAR=prompt, %VAR%, choice /t N (a wait of N seconds).
Lines for pause, set /p and `cmd /k` are read from standard input; at its end, or after
CMD_STDIN_TIMEOUT seconds (default 3) without input when it is not a terminal, they get nothing.
`start X`, or a data file or folder given as the command, is "opened": `open: X` is printed and
X appended to the file CMD_OPEN_LOG when that is set.
`findstr "a b"` prints the lines of its input that contain any of the words.
"""
import io, os, re, select, shutil, subprocess, sys, time

sys.path.insert(0, os.path.dirname(os.path.abspath(__file__)))
import phone  # noqa: E402

BIN = os.path.join(os.path.dirname(os.path.abspath(__file__)), "bin")
NL = "\r\n"


def write(text, stream=None):
    stream = stream or sys.stdout.buffer
    stream.write(text.encode())
    stream.flush()


def findstr(args, data, out):
    words = " ".join(args).split()
    if not words:
        write("FINDSTR: 错误的命令行" + NL, sys.stderr.buffer)
        return 2
    found = [line for line in data.splitlines(True) if any(w.encode() in line for w in words)]
    out.write(b"".join(line if line.endswith(b"\n") else line + NL.encode() for line in found))
    return 0 if found else 1


def split_line(line):
    """A command line as cmd.exe reads it: [(words, redirect file or None), ...], one per command
    of a `|` pipeline; double quotes group words and are dropped."""
    commands, words, target = [], [], None
    word, quoted, inside, redirect = "", False, False, False
    for c in line + " ":
        if c == '"':
            inside, quoted = not inside, True
        elif inside or c not in " \t|>":
            word += c
        else:
            if word or quoted:
                if redirect:
                    target, redirect = word, False
                else:
                    words.append(word)
            word, quoted = "", False
            if c == ">":
                redirect = True
            elif c == "|":
                commands.append((words, target))
                words, target = [], None
    commands.append((words, target))
    return commands


def read_line():
    """A line of standard input, or None at its end or after the timeout (when not a terminal)."""
    sys.stdout.flush()
    line = b""
    try:
        wait = None if os.isatty(0) else float(os.environ.get("CMD_STDIN_TIMEOUT", "3"))
        while wait is None or select.select([0], [], [], wait)[0]:
            c = os.read(0, 1)
            if not c:
                break
            if c == b"\n":
                return line.rstrip(b"\r").decode("utf-8", "replace")
            line += c
    except OSError:   # no standard input at all
        pass
    return line.decode("utf-8", "replace") if line else None


def open_with_shell(target):
    write(f"open: {target}{NL}")
    if os.environ.get("CMD_OPEN_LOG"):
        with open(os.environ["CMD_OPEN_LOG"], "a", encoding="utf-8") as f:
            f.write(target + "\n")
    return 0


class Shell:
    def __init__(self):
        self.env = dict(os.environ, PATH=BIN + os.pathsep + os.environ.get("PATH", ""))
        self.echo, self.errorlevel = True, 0

    def expand(self, line, in_batch):
        """%VAR% from the environment; an unknown one is left as written, or dropped in a batch."""
        def value(m):
            found = [v for k, v in self.env.items() if k.upper() == m.group(1).upper()]
            return found[0] if found else "" if in_batch else m.group()
        return re.sub(r"%([^%\s]+)%", value, line)

    def run_line(self, line):
        line = line.lstrip()
        if line.startswith("@"):
            line = line[1:].lstrip()
        low = line.lower().rstrip()
        if not low or low == "rem" or low.startswith("rem "):
            return self.errorlevel
        if low in ("echo off", "echo on"):
            self.echo = low == "echo on"
        elif low.startswith(("echo ", "echo.")):   # echo's text is printed as written
            write(line[5:] + NL)
        elif low == "pause":
            write("请按任意键继续. . . ")
            read_line()
            write(NL)
        elif re.match(r"set\s+/p\s", low):
            name, _, prompt = re.sub(r"(?i)^set\s+/p\s+", "", line).partition("=")
            write(prompt)
            answer = read_line()
            if answer is None:
                return 1
            self.env[name.strip()] = answer
        else:
            commands = split_line(line)
            words = [w.lower() for w in commands[0][0]]
            if words[:1] == ["choice"]:   # /d's choice after /t seconds: errorlevel 1 for y
                seconds = words[words.index("/t") + 1] if "/t" in words[:-1] else "0"
                time.sleep(int(seconds) if seconds.isdigit() else 0)
                return 1
            if words[:1] == ["start"]:    # start [""] X
                targets = [w for w in commands[0][0][1:] if w]
                return open_with_shell(targets[0]) if targets else 0
            return self.run_pipeline(commands)
        return 0

    def run_pipeline(self, commands):
        data, rc = None, 0
        for i, (words, target) in enumerate(commands):
            if target:
                out = open(os.devnull if target.lower() == "nul" else target.replace("\\", "/"), "wb")
            else:
                out = sys.stdout.buffer if i == len(commands) - 1 else io.BytesIO()
            try:
                rc = self.run_program(words, data, out)
            finally:
                data = out.getvalue() if isinstance(out, io.BytesIO) else b""
                out.flush()
                if target:
                    out.close()
        return rc

    def run_program(self, words, data, out):
        if not words:
            return 0
        name, args = words[0], words[1:]
        path = name.replace("\\", "/")
        base = os.path.basename(path).lower().removesuffix(".exe")
        if base in ("adb", "fastboot", "phonectl"):
            return phone.main([base] + args, out, sys.stderr.buffer)
        if base == "findstr":
            return findstr(args, data or b"", out)
        if path.lower().endswith((".bat", ".cmd")) and os.path.isfile(path):
            return self.batch(path)
        if os.path.isdir(path) or (os.path.isfile(path) and not os.access(path, os.X_OK)):
            return open_with_shell(name)
        program = shutil.which(path, path=self.env["PATH"])
        if not program:
            write(f"'{name}' 不是内部或外部命令，也不是可运行的程序{NL}或批处理文件。{NL}", sys.stderr.buffer)
            return 9009
        sys.stdout.flush()
        result = subprocess.run([program] + args, env=self.env, input=data,
                                stdout=subprocess.PIPE if isinstance(out, io.BytesIO) else out)
        if isinstance(out, io.BytesIO):
            out.write(result.stdout)
        return result.returncode

    def batch(self, path):
        with open(path, encoding="utf-8-sig", errors="replace") as f:
            lines = f.read().splitlines()
        for line in lines:
            line = self.expand(line, True).lstrip()
            if self.echo and line and not line.startswith("@"):   # cmd shows each command it runs
                write(f"{NL}{os.getcwd()}>{line}{NL}")
            self.errorlevel = self.run_line(line)
        return self.errorlevel

    def interactive(self):
        while True:
            if self.echo:
                write(f"{NL}{os.getcwd()}>")
            line = read_line()
            if line is None:
                return
            self.errorlevel = self.run_line(self.expand(line, False))


def cmd_main(args):
    shell = Shell()
    switch = next((i for i, a in enumerate(args) if a[:2].lower() in ("/c", "/k")), None)
    if switch is not None:
        rest = ([args[switch][2:]] if args[switch][2:] else []) + args[switch + 1:]
        line = " ".join(f'"{a}"' if not a or re.search(r"\s", a) else a for a in rest)
        shell.errorlevel = shell.run_line(shell.expand(line, False))
    if switch is None or args[switch][:2].lower() == "/k":
        shell.interactive()
    return shell.errorlevel


def launch(name, args):
    """Entry of the stubs/bin programs: runs the one named `name`."""
    name = name.lower().removesuffix(".exe")
    if name in ("adb", "fastboot", "phonectl"):
        return phone.main([name] + args)
    if name == "findstr":
        rc = findstr(args, sys.stdin.buffer.read(), sys.stdout.buffer)
        sys.stdout.flush()
        return rc
    return cmd_main(args)


if __name__ == "__main__":
    sys.exit(launch(os.path.basename(sys.argv[0]), sys.argv[1:]))
