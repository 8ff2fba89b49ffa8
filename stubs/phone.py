#!/usr/bin/env python3
"""Stand-in for an Android phone reached through Windows platform-tools (adb.exe, fastboot.exe).

Answers as `adb` or `fastboot` (chosen by the program name) the commands the program sends, with
the output of Windows adb (CRLF line ends). The whole phone, its files included, is one JSON state
file, so what one command sets a later command reads. `phonectl` lets a test do what no adb
command can: `power on|off`, `usb on|off`, `get PATH`, `set PATH VALUE` (PATH is JSON keys joined
by "/", e.g. `set props/ro.product.brand Xiaomi`; a VALUE that is not JSON is taken as text).

Environment:
  PHONE_STATE  state file (default ~/.phone-stand-in.json), made with a default phone on first
               use; deleting it resets the phone.
  PHONE_IP     the phone's Wi-Fi address (default: state "ip", 127.0.0.1). No network is used.
"""
import base64, fcntl, hashlib, json, os, posixpath, struct, sys, time, zlib

NL = "\r\n"
LAUNCHER = "com.android.launcher3"
# PhbUniApk's transaction codes by API level: setBlockUninstallForUser = BLOCK_INDEX[sdk],
# getBlockUninstallForUser = BLOCK_INDEX[sdk] + 1.
BLOCK_INDEX = {25: 145, 26: 151, 27: 151, 28: 152, 29: 151, 30: 156, 31: 136, 32: 136, 33: 133}
# The home screen and the Google apps the program disables and enables.
SYSTEM_APPS = ("com.android.launcher3 com.android.chrome com.android.vending com.google.android.gms "
               "com.google.android.gsf com.google.android.backuptransport com.google.android.inputmethod.latin "
               "com.google.android.googlequicksearchbox com.google.android.gm com.google.android.apps.maps "
               "com.google.android.apps.photos com.google.android.apps.docs com.google.android.apps.youtube.music "
               "com.google.android.apps.podcasts com.google.android.apps.subscriptions.red "
               "com.google.android.apps.walletnfcrel com.google.android.apps.tachyon com.google.android.videos "
               "com.google.android.music").split()
# name: versionName, versionCode, minSdk, targetSdk, primary ABI
THIRD_PARTY = {"com.example.app": ("1.2.0", 120, 21, 33, "arm64-v8a"),
               "com.example.notes": ("3.4.1", 341, 24, 33, None),
               "com.example.game": ("2.0", 20, 23, 31, "armeabi-v7a")}
EMPTY_ZIP = base64.b64encode(b"PK\x05\x06" + bytes(18)).decode()   # what an APK's bytes stand for


def short_hash(text, length=7):
    return hashlib.md5(text.encode()).hexdigest()[:length]


def new_package(name, system, version_name="1.0", version_code=1, min_sdk=28, target_sdk=33, abi=None):
    path = f"/system/app/{name}/{name}.apk" if system else f"/data/app/{name}-1/base.apk"
    return {"system": system, "activity": name + ".MainActivity", "path": path, "versionName": version_name,
            "versionCode": version_code, "minSdk": min_sdk, "targetSdk": target_sdk, "abi": abi,
            "enabled": "enabled", "installed": True, "blocked": False}


def default_state():
    packages = {name: new_package(name, True) for name in SYSTEM_APPS}
    packages[LAUNCHER]["activity"] = "com.android.launcher3.uioverrides.QuickstepLauncher"
    packages.update({name: new_package(name, False, *info) for name, info in THIRD_PARTY.items()})
    return {
        "serial": "PHONE1234", "ip": "127.0.0.1", "wifi": True, "tcp_port": 5555,
        "mode": "adb",        # adb | fastboot | recovery | edl | download | off
        "usb": True,          # USB cable plugged in
        "connected": [],      # network serials adb is connected to
        "boot_time": time.time() - 12345.67, "screen_on": True,
        "props": {"ro.product.brand": "google", "ro.product.model": "Pixel 5", "ro.product.odm.name": "redfin",
                  "ro.build.version.release": "13", "ro.build.version.sdk": "33",
                  "ro.odm.build.version.incremental": "9325679", "ro.product.cpu.abi": "arm64-v8a"},
        "hardware": "Qualcomm Technologies, Inc SM7250",   # /proc/cpuinfo's Hardware line ("": none)
        "soc_serial": "3141592653", "kernel": "4.19.113-g820a424c538c-ab9325679",
        "settings": {"system": {"font_scale": "1.0", "screen_off_timeout": "30000"}, "secure": {},
                     "global": {"window_animation_scale": "1.0", "transition_animation_scale": "1.0",
                                "animator_duration_scale": "1.0"}},
        "wm": {"size": "1080x2400", "density": 440, "override_size": None, "override_density": None},
        "battery": {"ac": False, "usb": True, "wireless": False, "max_voltage": 5000000, "status": 2,
                    "level": 85, "voltage": 4350, "temp": 312},
        "battery_set": {},    # dumpsys battery set ... (until reset or reboot)
        "packages": packages,
        "files": {rec["path"]: EMPTY_ZIP for rec in packages.values()},   # phone path: base64 bytes
        "foreground": f"{LAUNCHER}/{packages[LAUNCHER]['activity']}", "running": [],
        "keys": [], "input": []}


def png(width, height, rgb):
    chunk = lambda kind, data: struct.pack(">I", len(data)) + kind + data + struct.pack(">I", zlib.crc32(kind + data))
    rows = (b"\0" + bytes(rgb) * width) * height
    return (b"\x89PNG\r\n\x1a\n" + chunk(b"IHDR", struct.pack(">IIBBBBB", width, height, 8, 2, 0, 0, 0)) +
            chunk(b"IDAT", zlib.compress(rows)) + chunk(b"IEND", b""))


class Phone:
    def __init__(self, state, out, errors):
        self.st, self.out, self.errors = state, out, errors

    # ---- output and small helpers
    def p(self, *lines):
        for line in lines:
            self.out.write((str(line) + NL).encode())

    def err(self, *lines, rc=1):
        for line in lines:
            self.errors.write((str(line) + NL).encode())
        return rc

    ip = property(lambda self: os.environ.get("PHONE_IP") or self.st["ip"])
    packages = property(lambda self: self.st["packages"])
    files = property(lambda self: self.st["files"])
    sdk = property(lambda self: int(self.st["props"].get("ro.build.version.sdk") or 0))

    def home(self):
        self.st["foreground"] = f"{LAUNCHER}/{self.packages[LAUNCHER]['activity']}"

    def stop(self, name):
        if name in self.st["running"]:
            self.st["running"].remove(name)
        if self.st["foreground"].split("/")[0] == name:
            self.home()

    def launchable(self, name):
        rec = self.packages.get(name)
        return rec and rec["installed"] and rec["enabled"] == "enabled"

    def open_app(self, name, activity):
        self.st["foreground"] = f"{name}/{activity}"
        if name not in self.st["running"]:
            self.st["running"].append(name)

    def boot(self, mode):
        self.st.update(mode=mode, connected=[], screen_on=True, battery_set={}, running=[], boot_time=time.time())
        self.home()

    # ---- adb (the PC side)
    def listing(self):
        st = self.st
        return (([st["serial"]] if st["usb"] else []) + st["connected"]) if st["mode"] == "adb" else []

    def adb(self, a):
        serial = None
        while a[:1] == ["-s"] and len(a) > 1:
            serial, a = a[1], a[2:]
        if not a:
            return self.err("adb: usage: no command specified")
        command, rest = a[0], a[1:]
        if command == "devices":
            return self.p("List of devices attached", *(f"{s}\tdevice" for s in self.listing()), "")
        if command in ("connect", "disconnect"):
            return (self.connect if command == "connect" else self.disconnect)(rest)
        handler = {"shell": self.shell, "install": self.install, "uninstall": self.uninstall, "push": self.push,
                   "pull": self.pull, "reboot": self.reboot, "tcpip": self.tcpip}.get(command)
        if not handler:
            return self.err(f"adb: unknown command {command}")
        listed = self.listing()
        if serial is not None and serial not in listed:
            return self.err(f"adb: device '{serial}' not found")
        if serial is None and len(listed) != 1:
            return self.err("adb: more than one device/emulator" if listed else "adb: no devices/emulators found")
        return handler(rest)

    def connect(self, r):
        if not r:
            return self.err("adb: usage: adb connect HOST[:PORT]")
        host, _, port = r[0].partition(":")
        target = f"{host}:{port or 5555}"
        st = self.st
        if not (st["mode"] == "adb" and st["wifi"] and host == self.ip and target.endswith(f":{st['tcp_port']}")):
            return self.p(f"failed to connect to '{target}': Connection refused") or 1
        if target in st["connected"]:
            return self.p(f"already connected to {target}")
        st["connected"].append(target)
        return self.p(f"connected to {target}")

    def disconnect(self, r):
        target = (r[0] if ":" in r[0] else r[0] + ":5555") if r else ""
        if target not in self.st["connected"]:
            return self.err(f"error: no such device '{target}'")
        self.st["connected"].remove(target)
        return self.p(f"disconnected {target}")

    def tcpip(self, r):
        if not r or not r[0].isdigit():
            return self.err(f"adb: tcpip: invalid port '{r[0] if r else ''}'")
        self.st["tcp_port"] = int(r[0])
        return self.p(f"restarting in TCP mode port: {r[0]}")

    def reboot(self, r):
        target = r[0] if r else ""
        self.boot({"bootloader": "fastboot", "recovery": "recovery", "edl": "edl", "download": "download",
                   "-p": "off"}.get(target, "adb"))

    def push(self, a):
        if len(a) != 2:
            return self.err("adb: push requires a source and a destination")
        source, target = a[0], a[1]
        if not os.path.isfile(source.replace("\\", "/")):
            return self.err(f"adb: error: cannot stat '{source}': No such file or directory")
        if target.endswith("/"):
            target += os.path.basename(source.replace("\\", "/"))
        if not target.startswith(("/sdcard/", "/data/local/tmp/")):
            return self.err(f"adb: error: failed to copy '{source}' to '{target}': remote couldn't create file: Read-only file system")
        with open(source.replace("\\", "/"), "rb") as f:
            data = f.read()
        self.files[target] = base64.b64encode(data).decode()
        self.p(f"{source}: 1 file pushed, 0 skipped. ({len(data)} bytes)")

    def pull(self, a):
        if len(a) != 2:
            return self.err("adb: pull requires a source and a destination")
        source, target = a[0], a[1].replace("\\", "/")
        if source not in self.files:
            return self.err(f"adb: error: failed to stat remote object '{source}': No such file or directory")
        if os.path.isdir(target):
            target = os.path.join(target, posixpath.basename(source))
        data = base64.b64decode(self.files[source])
        try:
            with open(target, "wb") as f:
                f.write(data)
        except OSError as e:
            return self.err(f"adb: error: cannot create '{a[1]}': {e.strerror}")
        self.p(f"{source}: 1 file pulled, 0 skipped. ({len(data)} bytes)")

    def install(self, a):
        files = [x for x in a if not x.startswith("-")]
        if not files:
            return self.err("adb: install requires an apk argument")
        apk = files[-1].replace("\\", "/")
        if not os.path.isfile(apk):
            return self.err(f"adb: failed to stat {files[-1]}: No such file or directory")
        self.p("Performing Streamed Install")
        name = os.path.splitext(os.path.basename(apk))[0]   # the package is named by the file
        old = self.packages.get(name)
        if old and old["installed"] and "-r" not in a:
            return self.err(f"adb: failed to install {files[-1]}: Failure [INSTALL_FAILED_ALREADY_EXISTS: "
                            f"Attempt to re-install {name} without first uninstalling.]")
        rec = new_package(name, bool(old and old["system"]))
        rec["blocked"] = bool(old and old["blocked"])
        self.stop(name)
        self.packages[name] = rec
        with open(apk, "rb") as f:
            self.files[rec["path"]] = base64.b64encode(f.read()).decode()
        self.p("Success")

    def uninstall(self, a):
        """adb uninstall PKG, pm uninstall [-k] [--user 0] PKG (-k keeps data the phone does not model)."""
        name = a[-1] if a else ""
        rec = self.packages.get(name)
        if not rec or not rec["installed"] or (rec["system"] and "--user" not in a):
            return self.p("Failure [DELETE_FAILED_INTERNAL_ERROR]") or 1
        if rec["blocked"]:
            return self.p("Failure [DELETE_FAILED_OWNER_BLOCKED]") or 1
        self.stop(name)
        if rec["system"]:   # removed for the user; the system image keeps it for install-existing
            rec["installed"] = False
        else:
            del self.packages[name]
            self.files.pop(rec["path"], None)
        self.p("Success")

    # ---- the phone's shell
    def shell(self, a):
        words = " ".join(a).split()
        if not words:
            return 0
        handler = getattr(self, "c_" + posixpath.basename(words[0]), None)
        if not handler:
            return self.err(f"/system/bin/sh: {words[0]}: inaccessible or not found", rc=127)
        return handler(words[1:])

    def c_getprop(self, a):
        self.p(self.st["props"].get(a[0], "") if a else "")

    def c_settings(self, a):
        if len(a) < 3 or a[0] not in ("get", "put", "delete") or (a[0] == "put" and len(a) < 4):
            return self.err("usage:  settings get|put|delete NAMESPACE KEY [VALUE]")
        table = self.st["settings"].get(a[1])
        if table is None:
            return self.err(f"Invalid namespace '{a[1]}'")
        if a[0] == "get":
            self.p(table.get(a[2], "null"))
        elif a[0] == "put":
            table[a[2]] = a[3]
        else:
            self.p(f"Deleted {int(table.pop(a[2], None) is not None)} rows")

    def c_wm(self, a):
        wm = self.st["wm"]
        if not a or a[0] not in ("size", "density"):
            return self.err(f"Error: unknown command '{a[0] if a else ''}'")
        key, override = a[0], "override_" + a[0]
        if len(a) == 1:
            return self.p(f"Physical {key}: {wm[key]}", *([f"Override {key}: {wm[override]}"] if wm[override] else []))
        if a[1] == "reset":
            wm[override] = None
            return
        numbers = a[1].split("x")
        if len(numbers) != (2 if key == "size" else 1) or not all(n.isdigit() for n in numbers):
            return self.err(f"Error: bad {key} {a[1]}", rc=255)
        value = "x".join(str(int(n)) for n in numbers) if key == "size" else int(a[1])
        wm[override] = None if value == wm[key] else value   # overriding with the physical value resets

    def c_dumpsys(self, a):
        service = a[0] if a else ""
        if service == "battery":
            return self.battery(a[1:])
        if service == "package" and len(a) > 1:
            return self.dump_package(a[-1])
        if service == "window":
            focus = self.st["foreground"] if self.st["screen_on"] else "NotificationShade"
            return self.p("WINDOW MANAGER WINDOWS (dumpsys window windows)", f"  mCurrentFocus=Window{{{short_hash(focus)} u0 {focus}}}")
        return self.err(f"Can't find service: {service}")

    def battery(self, a):
        overrides = self.st["battery_set"]
        if a[:1] == ["reset"]:
            overrides.clear()
            return
        if a[:1] == ["set"]:
            if len(a) < 3 or a[1] not in ("ac", "usb", "wireless", "status", "level", "temp") or not a[2].lstrip("-").isdigit():
                return self.err(f"Bad arguments: {' '.join(a[1:])}")
            overrides[a[1]] = int(a[2]) != 0 if a[1] in ("ac", "usb", "wireless") else int(a[2])
            return
        b = dict(self.st["battery"], **overrides)
        yes = lambda key: "true" if b[key] else "false"
        self.p("Current Battery Service state:", *(["  (UPDATES STOPPED -- use 'reset' to restart)"] if overrides else []),
               f"  AC powered: {yes('ac')}", f"  USB powered: {yes('usb')}", f"  Wireless powered: {yes('wireless')}",
               f"  Max charging voltage: {b['max_voltage']}", f"  status: {b['status']}", f"  level: {b['level']}",
               f"  voltage: {b['voltage']}", f"  temperature: {b['temp']}")

    def dump_package(self, name):
        rec = self.packages.get(name)
        if not rec:
            return self.p("", f"Unable to find package: {name}")
        self.p("Packages:", f"  Package [{name}] ({short_hash(name)}):", f"    codePath={posixpath.dirname(rec['path'])}",
               f"    primaryCpuAbi={rec['abi'] or 'null'}",
               f"    versionCode={rec['versionCode']} minSdk={rec['minSdk']} targetSdk={rec['targetSdk']}",
               f"    versionName={rec['versionName']}",
               f"    User 0: installed={str(rec['installed']).lower()} stopped={str(name not in self.st['running']).lower()} "
               f"enabled={ {'enabled': 0, 'disabled-user': 3}[rec['enabled']] }")

    def c_pm(self, a):
        verb, name = (a[0] if a else ""), (a[-1] if len(a) > 1 else "")
        rec = self.packages.get(name)
        if verb == "list" and a[1:2] in (["package"], ["packages"]):
            for n, r in sorted(self.packages.items()):
                if r["installed"] and not ("-3" in a and r["system"]) and not ("-s" in a and not r["system"]):
                    self.p(f"package:{n}")
            return
        if verb == "uninstall":
            return self.uninstall(a[1:])
        if verb == "install-existing":
            if not rec:
                return self.p(f"android.content.pm.PackageManager$NameNotFoundException: Package {name} doesn't exist") or 1
            rec["installed"] = True
            return self.p(f"Package {name} installed for user: 0")
        if verb not in ("path", "enable", "disable-user", "clear"):
            return self.err(f"Unknown command: {verb}", rc=255)
        if not rec or not rec["installed"]:
            return 1 if verb == "path" else self.err(f"Exception occurred while executing '{verb}':",
                                                     f"java.lang.IllegalArgumentException: Unknown package: {name}", rc=255)
        if verb == "path":
            return self.p(*(f"package:{path}" for path in [rec["path"]] + rec.get("splits", [])))   # base.apk first
        if verb == "clear":   # the app's data is not modelled: clearing it stops the app
            self.stop(name)
            return self.p("Success")
        rec["enabled"] = "enabled" if verb == "enable" else "disabled-user"
        if verb != "enable":
            self.stop(name)
        self.p(f"Package {name} new state: {rec['enabled']}")

    def c_cmd(self, a):
        if a[:1] == ["package"]:
            return self.c_pm(a[1:])
        return self.err(f"cmd: Can't find service: {a[0] if a else ''}", rc=20)

    def c_service(self, a):
        """service call package CODE s16 PKG i32 N ...: PhbUniApk's block-uninstall setter and getter."""
        if len(a) < 3 or a[0] != "call" or not a[2].isdigit():
            return self.err("usage: service call SERVICE CODE [i32 N | s16 STR] ...")
        code, strings = int(a[2]), [a[i + 1] for i in range(3, len(a) - 1) if a[i] == "s16"]
        numbers = [int(a[i + 1]) for i in range(3, len(a) - 1) if a[i] == "i32"]
        index, rec = BLOCK_INDEX.get(self.sdk), self.packages.get(strings[0] if strings else "")
        words = [0]
        if a[1] == "package" and index and code == index and len(numbers) >= 2:
            if rec and rec["installed"]:
                rec["blocked"] = numbers[0] != 0
            words = [0, int(bool(rec and rec["installed"]))]
        elif a[1] == "package" and index and code == index + 1:
            words = [0, int(bool(rec and rec["blocked"]))]
        self.p("Result: Parcel(" + " ".join(f"{w:08x}" for w in words) + " " * (5 - len(words)) + "'" + "." * 4 * len(words) + "')")

    def c_monkey(self, a):
        names = [a[i + 1] for i in range(len(a) - 1) if a[i] == "-p"]
        target = next((n for n in names if self.launchable(n)), None)
        if not target:
            return self.p("** No activities found to run, monkey aborted.") or 252
        self.open_app(target, self.packages[target]["activity"])
        self.p(f"Events injected: {a[-1] if a[-1].isdigit() else 0}")

    def c_am(self, a):
        verb = a[0] if a else ""
        if verb == "start" and "-n" in a[:-1]:
            component = a[a.index("-n") + 1]
            name, _, activity = component.partition("/")
            activity = name + activity if activity.startswith(".") else activity
            self.p(f"Starting: Intent {{ cmp={component} }}")
            if not self.launchable(name) or not activity:
                return self.p("Error type 3", f"Error: Activity class {{{name}/{activity}}} does not exist.") or 1
            return self.open_app(name, activity)
        if verb == "force-stop" and len(a) > 1:
            return self.stop(a[1])
        return self.err(f"Error: Unknown command: {verb}", rc=255)

    def c_input(self, a):
        verb, args, st = (a[0] if a else ""), a[1:], self.st
        if verb == "keyevent" and args and all(x.isdigit() for x in args):
            for code in map(int, args):
                st["keys"].append(code)
                if code in (3, 4, 187):   # home, back, recent apps: the launcher comes to the front
                    self.home()
                elif code == 26:
                    st["screen_on"] = not st["screen_on"]
            return
        if verb in ("tap", "swipe") and len(args) == (2 if verb == "tap" else 4):   # the touches scripts make
            st["input"].append(" ".join(a))
            return
        return self.err(f"Error: Invalid arguments for command: {verb}")

    def c_screencap(self, a):
        paths = [x for x in a if not x.startswith("-")]
        if not paths:
            return self.err("usage: screencap -p FILE")
        width, height = map(int, (self.st["wm"]["override_size"] or self.st["wm"]["size"]).split("x"))
        colour = bytes.fromhex(short_hash(self.st["foreground"], 6)) if self.st["screen_on"] else b"\0\0\0"
        self.files[paths[0]] = base64.b64encode(png(width, height, colour)).decode()

    def c_rm(self, a):
        rc = 0
        for path in (x for x in a if not x.startswith("-")):
            if path not in self.files:
                rc = self.err(f"rm: {path}: No such file or directory")
            else:
                del self.files[path]
        return rc

    def c_cat(self, a):
        for path in a:
            if path == "/proc/cpuinfo":   # GetDeviceData reads only the Hardware line, which some kernels lack
                self.p(*([f"Hardware\t: {self.st['hardware']}"] if self.st["hardware"] else []))
            elif path == "/proc/uptime":   # seconds up, seconds idle
                up = time.time() - self.st["boot_time"]
                self.p(f"{up:.2f} {up * 0.9:.2f}")
            elif path == "/sys/devices/soc0/serial_number":
                self.p(self.st["soc_serial"])
            else:
                return self.err(f"cat: {path}: No such file or directory")

    def c_uname(self, a):
        self.p(self.st["kernel"] if a == ["-r"] else "Linux")

    def c_ip(self, a):
        """ip addr show [to 0.0.0.0/0 scope global]: the Wi-Fi address (RunLABADB reads its inet line)."""
        if a[:1] not in (["addr"], ["address"], ["a"]):
            return self.err(f'Object "{a[0] if a else ""}" is unknown, try "ip help".', rc=255)
        if self.st["wifi"]:
            ip = self.ip
            self.p("30: wlan0: <BROADCAST,MULTICAST,UP,LOWER_UP> mtu 1500 qdisc mq state UP group default qlen 3000",
                   f"    inet {ip}/24 brd {ip.rsplit('.', 1)[0]}.255 scope global wlan0")

    c_reboot = reboot   # adb shell reboot

    # ---- fastboot
    def fastboot(self, a):
        here = self.st["mode"] == "fastboot" and self.st["usb"]
        verb = a[0] if a else ""
        if verb == "devices":
            return self.p(f"{self.st['serial']}\tfastboot") if here else 0
        if verb != "reboot":
            return self.err(f"fastboot: usage: unknown command {verb}")
        if not here:
            return self.err("< waiting for any device >")
        self.err(f"{'Rebooting':<51}OKAY [  0.001s]", "Finished. Total time: 0.051s", rc=0)
        self.boot("adb")

    # ---- the tests' hands
    def ctl(self, a):
        verb, st = (a[0] if a else ""), self.st
        if verb in ("power", "usb") and a[1:2] in (["on"], ["off"]):
            if verb == "usb":
                st["usb"] = a[1] == "on"
            else:
                self.boot("adb" if a[1] == "on" else "off")
            return 0
        if verb in ("get", "set") and len(a) >= (3 if verb == "set" else 1):
            keys = a[1].split("/") if len(a) > 1 and a[1] else []
            node = st
            for key in keys[:-1] if verb == "set" else keys:
                node = node[key]
            if verb == "get":
                return self.p(json.dumps(node, ensure_ascii=False, indent=1))
            try:
                node[keys[-1]] = a[2] if isinstance(node.get(keys[-1]), str) else json.loads(a[2])
            except ValueError:
                node[keys[-1]] = a[2]
            return 0
        return self.err("usage: phonectl power on|off | usb on|off | get [PATH] | set PATH VALUE")


def main(argv, stdout=None, stderr=None):
    stdout, stderr = stdout or sys.stdout.buffer, stderr or sys.stderr.buffer
    program = os.path.basename(argv[0]).lower().removesuffix(".exe")
    path = os.environ.get("PHONE_STATE") or os.path.expanduser("~/.phone-stand-in.json")
    with open(path + ".lock", "a") as lock:
        fcntl.flock(lock, fcntl.LOCK_EX)
        if os.path.exists(path):
            with open(path, encoding="utf-8") as f:
                state = json.load(f)
        else:
            state = default_state()
        phone = Phone(state, stdout, stderr)
        try:
            rc = {"fastboot": phone.fastboot, "phonectl": phone.ctl}.get(program, phone.adb)(list(argv[1:])) or 0
        finally:
            with open(path + ".tmp", "w", encoding="utf-8") as f:
                json.dump(state, f, ensure_ascii=False, indent=1)
            os.replace(path + ".tmp", path)
    stdout.flush()
    stderr.flush()
    return rc


if __name__ == "__main__":
    sys.exit(main(sys.argv))
