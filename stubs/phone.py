#!/usr/bin/env python3
"""Stand-in for an Android phone reached through Windows platform-tools (adb.exe, fastboot.exe).

Answers as `adb` or `fastboot` (chosen by the program name, or by a first argument `adb` /
`fastboot`) with the output of Windows adb (CRLF line ends). The phone keeps its state in a JSON
file, so what one command sets a later command reads. `phonectl` (= `phone.py ctl`) lets a test
change what no adb command can: `power on|off`, `usb on|off`, `set PATH VALUE`, `get [PATH]`
(PATH is JSON keys joined by "/", e.g. `set props/ro.product.brand Xiaomi`).

Environment:
  PHONE_STATE     state file (default ~/.phone-stand-in.json), created with a default phone on
                  first use; deleting it resets the phone. The phone's files (/sdcard,
                  /data/local/tmp, APKs) live in the folder <state file without .json>.files.
  PHONE_IP        the phone's Wi-Fi address (default: state "ip", 127.0.0.1). No network is used.
  PHONE_SERIAL    the phone's USB serial (default: state "serial", PHONE1234).
  ANDROID_SERIAL  as with adb: the device used when -s is not given.
"""
import fcntl, hashlib, io, json, os, posixpath, re, shlex, shutil, struct, sys, time, zipfile, zlib
import xml.etree.ElementTree as ET

NL = "\r\n"
LAUNCHER = "com.android.launcher3"
# PhbUniApk's transaction codes: setBlockUninstallForUser = BLOCK_INDEX[sdk], getter = +1.
BLOCK_INDEX = {25: 145, 26: 151, 27: 151, 28: 152, 29: 151, 30: 156, 31: 136, 32: 136, 33: 133}
KEYCODES = {"HOME": 3, "BACK": 4, "POWER": 26, "VOLUME_UP": 24, "VOLUME_DOWN": 25, "VOLUME_MUTE": 164,
            "APP_SWITCH": 187, "MENU": 82, "ENTER": 66, "WAKEUP": 224, "SLEEP": 223}
SYSTEM_APPS = """android -
com.android.systemui -
com.android.phone -
com.android.settings com.android.settings.Settings
com.android.launcher3 com.android.launcher3.uioverrides.QuickstepLauncher
com.android.chrome com.google.android.apps.chrome.Main
com.android.vending com.android.vending.AssetBrowserActivity
com.google.android.gms -
com.google.android.gsf -
com.google.android.backuptransport -
com.google.android.inputmethod.latin -
com.google.android.googlequicksearchbox com.google.android.googlequicksearchbox.SearchActivity
com.google.android.gm com.google.android.gm.ConversationListActivityGmail
com.google.android.apps.maps com.google.android.maps.MapsActivity
com.google.android.apps.photos com.google.android.apps.photos.home.HomeActivity
com.google.android.apps.docs com.google.android.apps.docs.app.NewMainProxyActivity
com.google.android.apps.youtube.music com.google.android.apps.youtube.music.activities.MusicActivity
com.google.android.apps.podcasts com.google.android.apps.podcasts.PodcastsActivity
com.google.android.apps.subscriptions.red com.google.android.apps.subscriptions.red.MainActivity
com.google.android.apps.walletnfcrel com.google.android.apps.wallet.main.WalletActivity
com.google.android.apps.tachyon com.google.android.apps.tachyon.MainActivity
com.google.android.videos com.google.android.videos.GoogleTvEntryPoint
com.google.android.music com.android.music.activitymanagement.TopLevelActivity"""
THIRD_PARTY = (("com.example.app", "com.example.app.MainActivity", "1.2.0", 120, 21, 33, "arm64-v8a"),
               ("com.example.notes", "com.example.notes.NotesActivity", "3.4.1", 341, 24, 33, None),
               ("com.example.game", "com.example.game.UnityPlayerActivity", "2.0", 20, 23, 31, "armeabi-v7a"))


def h(s, n=7):
    return hashlib.md5(str(s).encode()).hexdigest()[:n]


def app_path(pkg, salt):
    b = lambda x: hashlib.md5(f"{pkg}{salt}{x}".encode()).digest().hex()[:22]
    return f"/data/app/~~{b(1)}==/{pkg}-{b(2)}==/base.apk"


def pkg_rec(system, act, vn, vc, mn, tg, abi, path, uid, installer):
    return {"system": system, "activity": act, "versionName": vn, "versionCode": vc, "minSdk": mn,
            "targetSdk": tg, "abi": abi, "path": path, "uid": uid, "installer": installer,
            "enabled": "enabled", "installed": True, "blocked": False, "time": int(time.time())}


def default_state():
    pk = {}
    for i, line in enumerate(SYSTEM_APPS.splitlines()):
        name, act = line.split()
        n = int(h(name, 8), 16)
        last = name.split(".")[-1].capitalize()
        path = ("/system/framework/framework-res.apk" if name == "android" else
                f"/system/priv-app/{last}/{last}.apk" if name.startswith("com.android.") else f"/product/app/{last}/{last}.apk")
        pk[name] = pkg_rec(True, None if act == "-" else act, f"{n % 90 + 10}.{n % 7}.{n % 4096}", n % 90000000 + 1000, 28, 33,
                           "arm64-v8a" if name in ("com.android.chrome", "com.google.android.gms") else None, path,
                           1000 if name in ("android", "com.android.settings", "com.android.phone") else 10100 + i, None)
    for i, (name, act, vn, vc, mn, tg, abi) in enumerate(THIRD_PARTY):
        pk[name] = pkg_rec(False, act, vn, vc, mn, tg, abi, app_path(name, 0), 10200 + i, "com.android.vending")
    return {
        "serial": "PHONE1234", "ip": "127.0.0.1", "wifi": True,
        "mode": "adb",        # adb | fastboot | recovery | edl | download | off
        "usb": True,          # USB cable plugged in
        "connected": [],      # network serials adb is connected to
        "boot_time": time.time() - 12345.67, "screen_on": True, "volume": 8, "muted": False,
        "props": {
            "ro.product.brand": "google", "ro.product.manufacturer": "Google", "ro.product.model": "Pixel 5",
            "ro.product.name": "redfin", "ro.product.device": "redfin", "ro.product.odm.name": "redfin",
            "ro.build.version.release": "13", "ro.build.version.sdk": "33", "ro.build.id": "TQ2A.230305.008.C1",
            "ro.build.version.incremental": "9325679", "ro.odm.build.version.incremental": "9325679",
            "ro.build.type": "user", "ro.build.fingerprint": "google/redfin/redfin:13/TQ2A.230305.008.C1/9325679:user/release-keys",
            "ro.product.cpu.abi": "arm64-v8a", "ro.product.cpu.abilist": "arm64-v8a,armeabi-v7a,armeabi",
            "ro.hardware": "redfin", "ro.board.platform": "lito", "ro.soc.model": "SM7250", "ro.sf.lcd_density": "440",
            "persist.sys.timezone": "Asia/Shanghai", "persist.sys.locale": "zh-CN", "persist.adb.tcp.port": "5555",
            "sys.boot_completed": "1"},
        "hardware": "Qualcomm Technologies, Inc SM7250",   # /proc/cpuinfo "Hardware" line ("" = none)
        "soc_serial": "3141592653", "kernel": "4.19.113-g820a424c538c-ab9325679",
        "settings": {"system": {"font_scale": "1.0", "screen_off_timeout": "30000", "screen_brightness": "102"},
                     "secure": {"android_id": "5d1c9e3f0a7b2468", "default_input_method":
                                "com.google.android.inputmethod.latin/com.android.inputmethod.latin.LatinIME"},
                     "global": {"window_animation_scale": "1.0", "transition_animation_scale": "1.0",
                                "animator_duration_scale": "1.0", "adb_enabled": "1", "wifi_on": "1",
                                "development_settings_enabled": "1", "device_name": "Pixel 5"}},
        "wm": {"size": "1080x2400", "density": 440, "override_size": None, "override_density": None},
        "battery": {"ac": False, "usb": True, "wireless": False, "dock": False, "max_current": 500000,
                    "max_voltage": 5000000, "counter": 3600000, "status": 2, "health": 2, "present": True,
                    "level": 85, "scale": 100, "voltage": 4350, "temp": 312, "technology": "Li-ion"},
        "battery_set": {},    # dumpsys battery set ... (until reset or reboot)
        "packages": pk,
        "foreground": f"{LAUNCHER}/{pk[LAUNCHER]['activity']}", "running": [],
        "keys": [], "input": []}


def png(w, h_, rgb):
    chunk = lambda t, d: struct.pack(">I", len(d)) + t + d + struct.pack(">I", zlib.crc32(t + d))
    raw = (b"\0" + bytes(rgb) * w) * h_
    return (b"\x89PNG\r\n\x1a\n" + chunk(b"IHDR", struct.pack(">IIBBBBB", w, h_, 8, 2, 0, 0, 0)) +
            chunk(b"IDAT", zlib.compress(raw, 6)) + chunk(b"IEND", b""))


def axml_tags(d):
    """(tag, {attribute: value}) of every start tag of a binary AndroidManifest.xml."""
    u16 = lambda o: struct.unpack_from("<H", d, o)[0]
    u32 = lambda o: struct.unpack_from("<I", d, o)[0]
    strings, tags, o = [], [], 8
    while o + 8 <= len(d):
        typ, hsz, size = struct.unpack_from("<HHI", d, o)
        if size < 8:
            break
        if typ == 0x0001:
            n, utf8, start = u32(o + 8), u32(o + 16) & 0x100, u32(o + 20)
            for i in range(n):
                p = o + start + u32(o + hsz + 4 * i)
                if utf8:
                    p += 2 if d[p] & 0x80 else 1
                    ln = d[p]; p += 1
                    if ln & 0x80:
                        ln = ((ln & 0x7f) << 8) | d[p]; p += 1
                    strings.append(d[p:p + ln].decode("utf-8", "replace"))
                else:
                    ln = u16(p); p += 2
                    if ln & 0x8000:
                        ln = ((ln & 0x7fff) << 16) | u16(p); p += 2
                    strings.append(d[p:p + 2 * ln].decode("utf-16-le", "replace"))
        elif typ == 0x0102:
            attrs = {}
            for i in range(u16(o + 28)):
                a = o + 16 + u16(o + 24) + i * u16(o + 26)
                raw = u32(a + 8)
                attrs[strings[u32(a + 4)]] = strings[raw] if raw != 0xffffffff else u32(a + 16)
            tags.append((strings[u32(o + 20)], attrs))
        o += size
    return tags


def apk_info(path, abilist):
    """package, versions, SDKs, first activity and ABI read from an APK's manifest, or None."""
    try:
        with zipfile.ZipFile(path) as z:
            data, names = z.read("AndroidManifest.xml"), z.namelist()
        tags = axml_tags(data) if data[:2] == b"\x03\x00" else [
            (e.tag, {k.split("}")[-1]: v for k, v in e.attrib.items()}) for e in ET.fromstring(data).iter()]
        first = lambda tag: next((a for t, a in tags if t == tag), {})
        man, sdk, act = first("manifest"), first("uses-sdk"), first("activity").get("name")
        pkg = man["package"]
        abis = {n.split("/")[1] for n in names if n.startswith("lib/") and n.count("/") > 1}
        mn = int(sdk.get("minSdkVersion", 1))
        return {"package": pkg, "versionCode": int(man.get("versionCode", 1)), "versionName": str(man.get("versionName", "")) or None,
                "minSdk": mn, "targetSdk": int(sdk.get("targetSdkVersion", mn)),
                "activity": act and (pkg + act if act.startswith(".") else act if "." in act else f"{pkg}.{act}"),
                "abi": next((a for a in abilist if a in abis), None)}
    except (OSError, KeyError, ValueError, zipfile.BadZipFile, ET.ParseError, IndexError, struct.error):
        return None


class Phone:
    def __init__(self, st, store, out, err, inp):
        self.st, self.store, self.out, self.errs, self.inp = st, store, out, err, inp

    # ---- output and small helpers
    def p(self, *lines):
        for line in lines:
            self.out.write((str(line) + NL).encode())

    def err(self, *lines, rc=1):
        for line in lines:
            self.errs.write((str(line) + NL).encode())
        return rc

    serial = property(lambda s: os.environ.get("PHONE_SERIAL") or s.st["serial"])
    ip = property(lambda s: os.environ.get("PHONE_IP") or s.st["ip"])
    pk = property(lambda s: s.st["packages"])
    sdk = property(lambda s: int(s.prop("ro.build.version.sdk") or 0))

    def prop(self, k):
        return self.serial if k in ("ro.serialno", "ro.boot.serialno") else self.st["props"].get(k, "")

    def tcp_port(self):
        pr = self.st["props"]
        return int(pr.get("service.adb.tcp.port", pr.get("persist.adb.tcp.port", "0")) or 0)

    def home(self):
        self.st["foreground"] = f"{LAUNCHER}/{self.pk[LAUNCHER]['activity']}"

    def stop(self, pkg):
        if pkg in self.st["running"]:
            self.st["running"].remove(pkg)
        if self.st["foreground"].split("/")[0] == pkg:
            self.home()

    def launchable(self, pkg):
        r = self.pk.get(pkg)
        return r if r and r["installed"] and r["enabled"] == "enabled" else None

    def boot(self, mode):
        st = self.st
        st.update(mode=mode, connected=[], screen_on=True, battery_set={}, running=[], boot_time=time.time())
        st["props"].pop("service.adb.tcp.port", None)
        self.home()

    def local(self, dev, write=False):
        """Where a phone path lives on the PC, or None (writes: only /sdcard and /data/local/tmp)."""
        p = posixpath.normpath("/" + dev.strip().lstrip("/"))
        for alias in ("/storage/emulated/0", "/storage/self/primary", "/mnt/sdcard"):
            if p == alias or p.startswith(alias + "/"):
                p = "/sdcard" + p[len(alias):]
        if write and not any(p == w or p.startswith(w + "/") for w in ("/sdcard", "/data/local/tmp")):
            return None
        loc = os.path.join(self.store, p.lstrip("/"))
        r = next((r for n, r in self.pk.items() if r["path"] == p), None)
        if r and not os.path.exists(loc):   # an installed APK, made on first read
            n = next(n for n, x in self.pk.items() if x is r)
            os.makedirs(os.path.dirname(loc), exist_ok=True)
            with zipfile.ZipFile(loc, "w") as z:
                z.writestr("AndroidManifest.xml", f'<manifest xmlns:android="http://schemas.android.com/apk/res/android" package="{n}" '
                           f'android:versionCode="{r["versionCode"]}" android:versionName="{r["versionName"]}"><uses-sdk android:minSdkVersion='
                           f'"{r["minSdk"]}" android:targetSdkVersion="{r["targetSdk"]}"/><application><activity android:name="{r["activity"] or ".Main"}"/>'
                           f'</application></manifest>')
                z.writestr("classes.dex", b"dex\n035\0" + h(n, 32).encode())
                if r["abi"]:
                    z.writestr(f"lib/{r['abi']}/libmain.so", b"\x7fELF")
        return loc

    # ---- adb (the PC side)
    def listing(self):
        st = self.st
        if st["mode"] == "adb":
            return ([(self.serial, "device")] if st["usb"] else []) + [(c, "device") for c in st["connected"]]
        return [(self.serial, "recovery")] if st["mode"] == "recovery" and st["usb"] else []

    def adb(self, a):
        sel, usb_only = os.environ.get("ANDROID_SERIAL"), False
        while a and a[0] in ("-s", "-d", "-e", "-t", "-H", "-P", "-L", "-a"):
            o = a.pop(0)
            if o == "-d":
                usb_only = True
            elif o == "-e":
                return self.err("adb: error: no emulators found")
            elif o != "-a" and a:
                v = a.pop(0)
                sel = v if o == "-s" else sel
        if not a:
            return self.err("Android Debug Bridge version 1.0.41", "adb: usage: no command specified")
        cmd, r = a[0], a[1:]
        if cmd == "devices":
            self.p("List of devices attached")
            for s, state in self.listing():
                self.p(f"{s}\t{state}" if "-l" not in r else
                       f"{s:<22} {state} product:{self.prop('ro.product.name')} model:{self.prop('ro.product.model').replace(' ', '_')} device:{self.prop('ro.product.device')}")
            return self.p("") or 0
        if cmd == "version":
            return self.p("Android Debug Bridge version 1.0.41", "Version 34.0.4-10411341", f"Installed as {os.path.join(os.path.dirname(os.path.abspath(__file__)), 'bin', 'adb')}") or 0
        if cmd in ("start-server", "kill-server"):
            return 0
        if cmd == "connect":
            return self.connect(r)
        if cmd == "disconnect":
            return self.disconnect(r)
        f = {"shell": self.shell, "exec-out": self.shell, "install": self.install, "uninstall": self.uninstall,
             "push": self.push, "pull": self.pull, "reboot": self.reboot, "tcpip": self.tcpip, "usb": self.usb}.get(cmd)
        if not f and cmd not in ("get-state", "get-serialno", "wait-for-device"):
            return self.err(f"adb: unknown command {cmd}")
        lst = [s for s, _ in self.listing()]
        if sel:
            if sel not in lst:
                return self.err(f"adb: device '{sel}' not found")
        elif usb_only:
            if self.serial not in lst:
                return self.err("adb: error: no USB devices found")
            sel = self.serial
        elif not lst:
            return self.err("adb: no devices/emulators found")
        elif len(lst) > 1:
            return self.err("adb: more than one device/emulator")
        else:
            sel = lst[0]
        if cmd == "get-state":
            return self.p(dict(self.listing())[sel]) or 0
        if cmd == "get-serialno":
            return self.p(sel) or 0
        if cmd == "wait-for-device":
            return 0
        if self.st["mode"] == "recovery" and cmd != "reboot":
            return self.err("adb: error: closed")
        return f(r) or 0

    def connect(self, r):
        if not r:
            return self.err("adb: usage: adb connect HOST[:PORT]")
        host, _, port = r[0].partition(":")
        port = port or "5555"
        target = f"{host}:{port}"
        ok = (self.st["mode"] == "adb" and self.st["wifi"] and port.isdigit() and int(port) == self.tcp_port()
              and (host == self.ip or (host == "localhost" and self.ip == "127.0.0.1")))
        if not ok:
            return self.err(f"failed to connect to '{target}': Connection refused")
        if target in self.st["connected"]:
            return self.p(f"already connected to {target}") or 0
        self.st["connected"].append(target)
        return self.p(f"connected to {target}") or 0

    def disconnect(self, r):
        if not r:
            self.st["connected"] = []
            return self.p("disconnected everything") or 0
        target = r[0] if ":" in r[0] else r[0] + ":5555"
        if target not in self.st["connected"]:
            return self.err(f"error: no such device '{target}'")
        self.st["connected"].remove(target)
        return self.p(f"disconnected {target}") or 0

    def tcpip(self, r):
        if not r or not r[0].isdigit():
            return self.err(f"adb: tcpip: invalid port '{r[0] if r else ''}'")
        self.st["props"]["service.adb.tcp.port"] = r[0]
        self.st["connected"] = [c for c in self.st["connected"] if c.endswith(":" + r[0])]
        return self.p(f"restarting in TCP mode port: {r[0]}") or 0

    def usb(self, r):
        self.st["props"]["service.adb.tcp.port"] = "0"
        self.st["connected"] = []
        return self.p("restarting in USB mode") or 0

    def reboot(self, r):
        target = "off" if "-p" in r else (r[0] if r else "")
        return self.boot({"bootloader": "fastboot", "fastboot": "fastboot", "recovery": "recovery", "sideload": "recovery",
                          "edl": "edl", "download": "download", "off": "off"}.get(target, "adb")) or 0

    def push(self, a):
        a = [x for x in a if x not in ("--sync", "-z", "-Z", "-n", "-q")]
        if len(a) < 2:
            return self.err("adb: push requires an argument")
        dst = a[-1]
        for src in a[:-1]:
            ls, t0 = src.replace("\\", "/"), time.time()
            if not os.path.exists(ls):
                return self.err(f"adb: error: cannot stat '{src}': No such file or directory")
            dl = self.local(dst, write=True)
            if dl is None:
                return self.err(f"adb: error: failed to copy '{src}' to '{dst}': remote couldn't create file: Read-only file system")
            if dst.endswith("/") or os.path.isdir(dl):
                dl = os.path.join(dl, os.path.basename(ls.rstrip("/")))
            os.makedirs(os.path.dirname(dl), exist_ok=True)
            if os.path.isdir(ls):
                shutil.copytree(ls, dl, dirs_exist_ok=True)
            else:
                shutil.copyfile(ls, dl)
            self.transfer(src, "pushed", dl, t0)

    def pull(self, a):
        a = [x for x in a if x not in ("-a", "-z", "-Z")]
        if not a:
            return self.err("adb: pull requires an argument")
        srcs, dst = (a, ".") if len(a) == 1 else (a[:-1], a[-1])
        dl0 = dst.replace("\\", "/")
        for src in srcs:
            t0, loc = time.time(), self.local(src)
            if not os.path.exists(loc):
                return self.err(f"adb: error: failed to stat remote object '{src}': No such file or directory")
            dl = os.path.join(dl0, posixpath.basename(src.rstrip("/"))) if os.path.isdir(dl0) else dl0
            try:
                if os.path.isdir(loc):
                    shutil.copytree(loc, dl, dirs_exist_ok=True)
                else:
                    shutil.copyfile(loc, dl)
            except OSError as e:
                return self.err(f"adb: error: cannot create '{dst}': {e.strerror}")
            self.transfer(src, "pulled", dl, t0)

    def transfer(self, name, verb, path, t0):
        files = [os.path.join(d, f) for d, _, fs in os.walk(path) for f in fs] if os.path.isdir(path) else [path]
        size, dt = sum(os.path.getsize(f) for f in files), max(time.time() - t0, 0.0005)
        n = len(files)
        self.p(f"{name}: {n} file{'s' * (n != 1)} {verb}, 0 skipped. {size / dt / 1048576:.1f} MB/s ({size} bytes in {dt:.3f}s)")

    def install(self, a):
        flags, files, i = set(), [], 0
        while i < len(a):
            if a[i] in ("-i", "--user", "--install-reason", "--abi", "-p"):
                i += 1
            elif a[i].startswith("-"):
                flags.add(a[i])
            else:
                files.append(a[i])
            i += 1
        if not files:
            return self.err("adb: install requires an apk argument")
        f = files[-1]
        lf = f.replace("\\", "/")
        if not os.path.isfile(lf):
            return self.err(f"adb: failed to stat {f}: No such file or directory")
        if not lf.lower().endswith(".apk"):
            return self.err(f"adb: error: filename doesn't end .apk: {f}")
        self.p("Performing Streamed Install")
        info = apk_info(lf, self.prop("ro.product.cpu.abilist").split(","))
        if not info:   # not a real APK: the package is named by the file
            base = os.path.splitext(os.path.basename(lf))[0]
            name = base if re.fullmatch(r"[A-Za-z]\w*(\.[A-Za-z]\w*)+", base) else "com.sideload." + (re.sub(r"[^a-z0-9]", "", base.lower()) or "app")
            old = self.pk.get(name, {})
            info = {"package": name, "versionCode": old.get("versionCode", 1), "versionName": old.get("versionName", "1.0"),
                    "minSdk": old.get("minSdk", 21), "targetSdk": old.get("targetSdk", 33), "activity": old.get("activity", name + ".MainActivity"), "abi": None}
        name, old, sdk = info["package"], self.pk.get(info["package"]), self.sdk
        fail = None
        if info["minSdk"] > sdk:
            fail = (f"INSTALL_FAILED_OLDER_SDK: Failed parse during installPackageLI: /data/app/vmdl{h(name, 6)}.tmp/base.apk "
                    f"(at Binary XML file line #7): Requires newer sdk version #{info['minSdk']} (current version is #{sdk})")
        elif sdk >= 34 and info["targetSdk"] < 23 and "--bypass-low-target-sdk-block" not in flags:
            fail = f"INSTALL_FAILED_DEPRECATED_SDK_VERSION: App package must target at least SDK version 23, but found {info['targetSdk']}"
        elif old and info["versionCode"] < old["versionCode"] and "-d" not in flags:
            fail = f"INSTALL_FAILED_VERSION_DOWNGRADE: Downgrade detected: Update version code {info['versionCode']} is older than current {old['versionCode']}"
        if fail:
            return self.err(f"adb: failed to install {f}: Failure [{fail}]")
        uid = old["uid"] if old else max(r["uid"] for r in self.pk.values()) + 1
        rec = pkg_rec(bool(old and old["system"]), info["activity"], info["versionName"], info["versionCode"], info["minSdk"],
                      info["targetSdk"], info["abi"], app_path(name, time.time()), uid, None)
        rec["blocked"] = bool(old and old["blocked"])
        if old and not old["system"]:
            shutil.rmtree(os.path.dirname(self.local(old["path"])), ignore_errors=True)
        self.stop(name)
        self.pk[name] = rec
        dest = os.path.join(self.store, rec["path"].lstrip("/"))
        os.makedirs(os.path.dirname(dest), exist_ok=True)
        shutil.copyfile(lf, dest)
        self.p("Success")

    def uninstall(self, a):
        keep, user, rest, i = False, None, [], 0
        while i < len(a):
            if a[i] == "-k":
                keep = True
            elif a[i] in ("--user", "--versionCode"):
                user = a[i + 1] if a[i] == "--user" and i + 1 < len(a) else user
                i += 1
            else:
                rest.append(a[i])
            i += 1
        if not rest:
            return self.err("Error: package name not specified", rc=1)
        name = rest[-1]
        r = self.pk.get(name)
        if r and user is not None and not r["installed"]:
            return self.p(f"Failure [not installed for {user}]") or 1
        if not r or not r["installed"] or (r["system"] and user is None):
            return self.p("Failure [DELETE_FAILED_INTERNAL_ERROR]") or 1
        if r["blocked"]:
            return self.p("Failure [DELETE_FAILED_OWNER_BLOCKED]") or 1
        self.stop(name)
        if r["system"]:
            r["installed"] = False
        else:
            shutil.rmtree(os.path.dirname(os.path.join(self.store, r["path"].lstrip("/"))), ignore_errors=True)
            del self.pk[name]
        self.p("Success")

    # ---- the phone's shell
    def shell(self, a):
        if not a:   # no command: commands come on standard input
            rc = 0
            for line in self.inp.read().decode("utf-8", "replace").splitlines():
                rc = self.sh(line)
            return rc
        return self.sh(" ".join(a))

    def sh(self, line):
        try:
            lex = shlex.shlex(line, posix=True, punctuation_chars="|;&")
            lex.whitespace_split = True
            toks = list(lex)
        except ValueError:
            return self.err("/system/bin/sh: syntax error: unterminated quoted string", rc=2)
        rc, i, cond = 0, 0, ";"
        while i < len(toks):
            j = i
            while j < len(toks) and toks[j] not in (";", "&&", "||", "&"):
                j += 1
            if toks[i:j] and (cond in (";", "&") or (cond == "&&") == (rc == 0)):
                rc = self.pipeline(toks[i:j])
            cond, i = (toks[j] if j < len(toks) else ";"), j + 1
        return rc

    def pipeline(self, toks):
        segs = [[]]
        for t in toks:
            segs.append([]) if t == "|" else segs[-1].append(t)
        if len(segs) == 1:
            return self.run(segs[0])
        real, self.out = self.out, io.BytesIO()
        rc = self.run(segs[0])
        data, self.out = self.out.getvalue(), real
        for seg in segs[1:]:
            opts = [x for x in seg[1:] if x.startswith("-")]
            pat = [x for x in seg[1:] if not x.startswith("-")]
            if seg[:1] != ["grep"] or not pat:
                return self.err(f"/system/bin/sh: {seg[0] if seg else ''}: inaccessible or not found", rc=127)
            rx = re.compile(pat[0] if "-F" not in opts else re.escape(pat[0]), re.I if "-i" in opts else 0)
            data = b"".join(l for l in data.splitlines(True) if bool(rx.search(l.decode("utf-8", "replace"))) != ("-v" in opts))
            rc = 0 if data else 1
        self.out.write(data)
        return rc

    def run(self, a):
        if not a:
            return 0
        f = getattr(self, "c_" + a[0].rsplit("/", 1)[-1].replace("-", "_"), None)
        if not f:
            return self.err(f"/system/bin/sh: {a[0]}: inaccessible or not found", rc=127)
        return f(a[1:]) or 0

    def c_echo(self, a):
        self.p(" ".join(a))

    def c_getprop(self, a):
        if not a:
            props = dict(self.st["props"], **{"ro.serialno": self.serial, "ro.boot.serialno": self.serial})
            return self.p(*(f"[{k}]: [{v}]" for k, v in sorted(props.items()))) or 0
        self.p(self.prop(a[0]) or (a[1] if len(a) > 1 else ""))

    def c_setprop(self, a):
        if len(a) != 2:
            return self.err("usage: setprop NAME VALUE")
        if a[0].startswith("ro.") and a[0] in self.st["props"]:
            return self.err(f"Failed to set property '{a[0]}' to '{a[1]}'.", "See dmesg for error reason.")
        self.st["props"][a[0]] = a[1]

    def c_settings(self, a):
        a = [x for i, x in enumerate(a) if x != "--user" and (i == 0 or a[i - 1] != "--user")]
        if len(a) < 2 or a[0] not in ("get", "put", "delete", "list"):
            return self.err("usage:  settings [--user <USER_ID> | current] get namespace key",
                            "        settings [--user <USER_ID> | current] put namespace key value [tag] [default]")
        ns = self.st["settings"].get(a[1])
        if ns is None:
            return self.err(f"Invalid namespace '{a[1]}'")
        if a[0] == "list":
            return self.p(*(f"{k}={v}" for k, v in sorted(ns.items()))) or 0
        if len(a) < 3 or (a[0] == "put" and len(a) < 4):
            return self.err("Bad arguments")
        if a[0] == "get":
            self.p(ns.get(a[2], "null"))
        elif a[0] == "put":
            ns[a[2]] = a[3]
        else:
            self.p(f"Deleted {int(ns.pop(a[2], None) is not None)} rows")

    def c_wm(self, a):
        wm = self.st["wm"]
        if not a or a[0] not in ("size", "density"):
            return self.err("Error: unknown command '%s'" % (a[0] if a else ""))
        if a[0] == "size":
            if len(a) == 1:
                return self.p(f"Physical size: {wm['size']}", *([f"Override size: {wm['override_size']}"] if wm["override_size"] else [])) or 0
            if a[1] == "reset":
                wm["override_size"] = None
            elif "x" not in a[1]:
                return self.err(f"Error: bad size {a[1]}", rc=255)
            else:
                w, _, ht = a[1].partition("x")
                if not (w.isdigit() and ht.isdigit()):
                    return self.err(f'Error: bad number java.lang.NumberFormatException: For input string: "{w if not w.isdigit() else ht}"', rc=255)
                size = f"{int(w)}x{int(ht)}"
                wm["override_size"] = None if size == wm["size"] else size
            return 0
        if len(a) == 1:
            return self.p(f"Physical density: {wm['density']}", *([f"Override density: {wm['override_density']}"] if wm["override_density"] else [])) or 0
        if a[1] == "reset":
            wm["override_density"] = None
        elif not a[1].isdigit():
            return self.err(f'Error: bad number java.lang.NumberFormatException: For input string: "{a[1]}"', rc=255)
        else:
            wm["override_density"] = None if int(a[1]) == wm["density"] else int(a[1])

    def c_dumpsys(self, a):
        svc = a[0] if a else ""
        if svc == "battery":
            return self.battery(a[1:])
        if svc == "package" and len(a) > 1:
            return self.dump_package(a[-1])
        if svc == "window":
            fg = self.focus()
            app = self.st["foreground"]
            return self.p("WINDOW MANAGER WINDOWS (dumpsys window windows)", f"  Window #0 Window{{{h(fg)} u0 {fg}}}:",
                          f"    mDisplayId=0 rootTaskId=1 mSession=Session{{{h(fg + 's')} 4321:u0a10100}} mClient=android.os.BinderProxy@{h(fg + 'c')}",
                          f"    mOwnerUid={self.pk.get(fg.split('/')[0], {}).get('uid', 10100)} showForAllUsers=false package={fg.split('/')[0]} appop=NONE",
                          "", "  mHasPermanentDpad=false", "  mTopFocusedDisplayId=0",
                          f"  mCurrentFocus=Window{{{h(fg)} u0 {fg}}}", f"  mFocusedApp=ActivityRecord{{{h(app + 'r')} u0 {app} t{12 + int(h(app, 2), 16) % 50}}}") or 0
        if svc == "activity":
            app = self.st["foreground"]
            rec = f"ActivityRecord{{{h(app + 'r')} u0 {app} t{12 + int(h(app, 2), 16) % 50}}}"
            return self.p("ACTIVITY MANAGER ACTIVITIES (dumpsys activity activities)", "Display #0 (activities from top to bottom):",
                          f"  mResumedActivity: {rec}", f"  ResumedActivity: {rec}") or 0
        return self.err(f"Can't find service: {svc}")

    def focus(self):
        return self.st["foreground"] if self.st["screen_on"] else "NotificationShade"

    def battery(self, a):
        s = self.st["battery_set"]
        if a and a[0] == "reset":
            s.clear()
            return 0
        if a and a[0] == "unplug":
            s.update(ac=False, usb=False, wireless=False, dock=False)
            return 0
        if a and a[0] == "set":
            if len(a) < 3:
                return self.err("Bad arguments")
            if a[1] not in ("ac", "usb", "wireless", "dock", "status", "level", "temp", "present", "counter", "invalid"):
                return self.err(f"Unknown set option: {a[1]}")
            try:
                v = int(a[2])
            except ValueError:
                return self.err(f"Bad value: {a[2]}")
            s[a[1]] = v != 0 if a[1] in ("ac", "usb", "wireless", "dock", "present") else v
            return 0
        b = dict(self.st["battery"], **s)
        tf = lambda k: "true" if b[k] else "false"
        self.p("Current Battery Service state:", *(["  (UPDATES STOPPED -- use 'reset' to restart)"] if s else []),
               f"  AC powered: {tf('ac')}", f"  USB powered: {tf('usb')}", f"  Wireless powered: {tf('wireless')}",
               *([f"  Dock powered: {tf('dock')}"] if self.sdk >= 33 else []),
               f"  Max charging current: {b['max_current']}", f"  Max charging voltage: {b['max_voltage']}",
               f"  Charge counter: {b['counter']}", f"  status: {b['status']}", f"  health: {b['health']}",
               f"  present: {tf('present')}", f"  level: {b['level']}", f"  scale: {b['scale']}",
               f"  voltage: {b['voltage']}", f"  temperature: {b['temp']}", f"  technology: {b['technology']}")

    def dump_package(self, name):
        r = self.pk.get(name)
        if not r:
            return self.p("", "Dexopt state:", f"  Unable to find package: {name}") or 0
        code = posixpath.dirname(r["path"])
        t = time.strftime("%Y-%m-%d %H:%M:%S", time.localtime(r["time"]))
        flags = "[ " + "SYSTEM " * r["system"] + "HAS_CODE ALLOW_CLEAR_USER_DATA ALLOW_BACKUP ]"
        act = r["activity"]
        self.p("Activity Resolver Table:", "  Non-Data Actions:", "      android.intent.action.MAIN:",
               *([f"        {h(act)} {name}/{act} filter {h(act + 'f')}", '          Action: "android.intent.action.MAIN"',
                  '          Category: "android.intent.category.LAUNCHER"'] if act else []), "",
               "Packages:", f"  Package [{name}] ({h(name)}):", f"    userId={r['uid']}", f"    pkg=Package{{{h(name + 'p')} {name}}}",
               f"    codePath={code}", f"    resourcePath={code}", f"    legacyNativeLibraryDir={code}/lib", "    extractNativeLibs=false",
               f"    primaryCpuAbi={r['abi'] or 'null'}", "    secondaryCpuAbi=null", "    cpuAbiOverride=null",
               f"    versionCode={r['versionCode']} minSdk={r['minSdk']} targetSdk={r['targetSdk']}", "    minExtensionVersions=[]",
               f"    versionName={r['versionName']}", "    usesNonSdkApi=false", "    splits=[base]", "    apkSigningVersion=3",
               f"    flags={flags}", "    forceQueryable=false", f"    dataDir=/data/user/0/{name}",
               "    supportsScreens=[small, medium, large, xlarge, resizeable, anyDensity]",
               f"    timeStamp={t}", f"    lastUpdateTime={t}", f"    installerPackageName={r['installer'] or 'null'}",
               f"    signatures=PackageSignatures{{{h(name + 'g')} version:3, signatures:[{h(name + 'k', 8)}], past signatures:[]}}",
               "    installPermissionsFixed=true", f"    pkgFlags={flags}",
               f"    User 0: ceDataInode={int(h(name, 6), 16)} installed={str(r['installed']).lower()} hidden=false suspended=false "
               f"distractionFlags=0 stopped={str(name not in self.st['running']).lower()} notLaunched=false "
               f"enabled={ {'enabled': 0, 'disabled': 2, 'disabled-user': 3}[r['enabled']] } instant=false virtual=false")

    def c_cat(self, a):
        rc = 0
        for f in a:
            if f == "/proc/cpuinfo":
                for c in range(8):
                    big = c >= 6
                    self.p(f"processor\t: {c}", "BogoMIPS\t: 38.40", "Features\t: fp asimd evtstrm aes pmull sha1 sha2 crc32 atomics fphp asimdhp cpuid asimdrdm lrcpc dcpop asimddp",
                           "CPU implementer\t: 0x51", "CPU architecture: 8", f"CPU variant\t: {'0x1' if big else '0x7'}",
                           f"CPU part\t: {'0x804' if big else '0x805'}", "CPU revision\t: 14", "")
                if self.st["hardware"]:
                    self.p(f"Hardware\t: {self.st['hardware']}")
            elif f == "/proc/uptime":
                up = time.time() - self.st["boot_time"]
                self.p(f"{up:.2f} {up * 7.31:.2f}")
            elif f == "/sys/devices/soc0/serial_number":
                self.p(self.st["soc_serial"])
            elif os.path.isfile(self.local(f)):
                with open(self.local(f), "rb") as fh:
                    self.out.write(fh.read())
            else:
                rc = self.err(f"cat: {f}: No such file or directory")
        return rc

    def c_ls(self, a):
        paths = [x for x in a if not x.startswith("-")] or ["/sdcard"]
        for d in paths:
            loc = self.local(d)
            if not os.path.exists(loc):
                return self.err(f"ls: {d}: No such file or directory")
            self.p(*(sorted(os.listdir(loc)) if os.path.isdir(loc) else [d]))

    def c_uname(self, a):
        k = self.st["kernel"]
        self.p({"-r": k, "-m": "aarch64", "-a": f"Linux localhost {k} #1 SMP PREEMPT Thu Feb 2 00:00:00 UTC 2023 aarch64 Toybox"}.get(a[0] if a else "", "Linux"))

    def c_ip(self, a):
        if not a or a[0] not in ("addr", "a", "address") and a[:2] != ["-4", "addr"]:
            return self.err(f'Object "{a[0] if a else ""}" is unknown, try "ip help".', rc=255)
        if "global" not in a:
            self.p("1: lo: <LOOPBACK,UP,LOWER_UP> mtu 65536 qdisc noqueue state UNKNOWN group default qlen 1000",
                   "    link/loopback 00:00:00:00:00:00 brd 00:00:00:00:00:00", "    inet 127.0.0.1/8 scope host lo",
                   "       valid_lft forever preferred_lft forever")
        if self.st["wifi"]:
            ip = self.ip
            self.p("30: wlan0: <BROADCAST,MULTICAST,UP,LOWER_UP> mtu 1500 qdisc mq state UP group default qlen 3000",
                   "    link/ether 5e:2f:8a:11:20:3c brd ff:ff:ff:ff:ff:ff",
                   f"    inet {ip}/24 brd {ip.rsplit('.', 1)[0]}.255 scope global wlan0", "       valid_lft forever preferred_lft forever")

    def c_cmd(self, a):
        if a[:1] == ["package"]:
            return self.c_pm(a[1:])
        return self.err(f"cmd: Can't find service: {a[0] if a else ''}", rc=20)

    def c_pm(self, a):
        v = a[0] if a else ""
        r = [x for i, x in enumerate(a[1:]) if x != "--user" and (i == 0 or a[i] != "--user")]
        name = r[-1] if r else ""
        rec = self.pk.get(name)
        unknown = lambda: self.err(f"Exception occurred while executing '{v}':", f"java.lang.IllegalArgumentException: Unknown package: {name}",
                                   "\tat com.android.server.pm.PackageManagerService.setEnabledSetting(PackageManagerService.java:4263)", rc=255)
        if v == "path":
            if not rec or not rec["installed"]:
                return 1
            return self.p(f"package:{rec['path']}") or 0
        if v == "list" and r[:1] in (["packages"], ["package"]):
            opts = [x for x in r[1:] if x.startswith("-")]
            filt = next((x for x in r[1:] if not x.startswith("-")), "")
            for n, x in sorted(self.pk.items()):
                if ((x["installed"] or "-u" in opts) and filt in n and not ("-3" in opts and x["system"]) and not ("-s" in opts and not x["system"])
                        and not ("-d" in opts and x["enabled"] == "enabled") and not ("-e" in opts and x["enabled"] != "enabled")):
                    self.p(f"package:{x['path'] + '=' if '-f' in opts else ''}{n}")
            return 0
        if v in ("enable", "disable-user", "disable"):
            if not rec:
                return unknown()
            if v == "disable":
                return self.err(f"Exception occurred while executing '{v}':",
                                f"java.lang.SecurityException: Shell cannot change component state for {name} to 2", rc=255)
            rec["enabled"] = "enabled" if v == "enable" else "disabled-user"
            if v != "enable":
                self.stop(name)
            return self.p(f"Package {name} new state: {rec['enabled']}") or 0
        if v == "clear":
            if not rec or not rec["installed"]:
                return self.p("Failed") or 1
            self.stop(name)
            shutil.rmtree(self.local(f"/sdcard/Android/data/{name}"), ignore_errors=True)
            return self.p("Success") or 0
        if v == "uninstall":
            return self.uninstall(a[1:])
        if v == "install-existing":
            if not rec:
                return self.p(f"android.content.pm.PackageManager$NameNotFoundException: Package {name} doesn't exist") or 1
            rec["installed"] = True
            return self.p(f"Package {name} installed for user: 0") or 0
        if v == "dump" and rec:
            return self.dump_package(name)
        return self.err(f"Unknown command: {v}", rc=255)

    def c_service(self, a):
        if len(a) < 3 or a[0] != "call":
            return self.err("Usage: service [-h|-?]", "       service list", "       service check SERVICE",
                            "       service call SERVICE CODE [i32 N | i64 N | f N | d N | s16 STR | null | fd f | nfd n | afd f ] ...")
        vals, i = [], 3
        while i < len(a):
            t = a[i]
            vals.append((t, a[i + 1] if t != "null" and i + 1 < len(a) else None))
            i += 1 if t == "null" else 2
        try:
            code = int(a[2])
        except ValueError:
            return self.err(f"service: invalid code '{a[2]}'")
        idx, words = BLOCK_INDEX.get(self.sdk), [0]
        kinds = [t for t, _ in vals]
        if a[1] == "package" and idx and code == idx and kinds[:3] == ["s16", "i32", "i32"]:
            rec = self.pk.get(vals[0][1])
            if rec and rec["installed"]:
                rec["blocked"] = int(vals[1][1]) != 0
            words = [0, int(bool(rec and rec["installed"]))]
        elif a[1] == "package" and idx and code == idx + 1 and kinds[:2] == ["s16", "i32"]:
            rec = self.pk.get(vals[0][1])
            words = [0, int(bool(rec and rec["blocked"]))]
        self.p("Result: Parcel(" + " ".join(f"{w:08x}" for w in words) + " " * (5 - len(words)) + "'" + "." * 4 * len(words) + "')")

    def c_monkey(self, a):
        pkgs = [a[i + 1] for i in range(len(a) - 1) if a[i] == "-p"]
        cats = [a[i + 1] for i in range(len(a) - 1) if a[i] == "-c"]
        count = int(a[-1]) if a and a[-1].isdigit() else 0
        self.p(*(f"  bash arg: {x}" for x in a), "args: [" + ", ".join(a) + "]", *(f' arg: "{x}"' for x in a),
               *(f'data="{x}"' for x in pkgs + cats))
        target = next((p for p in (pkgs or sorted(self.pk)) if self.launchable(p) and self.pk[p]["activity"]), None)
        if not target:
            return self.p("** No activities found to run, monkey aborted.") or 252
        self.open_app(target, self.pk[target]["activity"])
        self.p(f"Events injected: {count}", "## Network stats: elapsed time=14ms (0ms mobile, 0ms wifi, 14ms not connected)")

    def open_app(self, pkg, act):
        self.st["foreground"] = f"{pkg}/{act}"
        if pkg not in self.st["running"]:
            self.st["running"].append(pkg)

    def c_am(self, a):
        v = a[0] if a else ""
        if v in ("start", "start-activity"):
            cmp = next((a[i + 1] for i in range(len(a) - 1) if a[i] == "-n"), None)
            if not cmp or "/" not in cmp:
                return self.err("Error: Activity not started, unable to resolve Intent { flg=0x10000000 }")
            pkg, _, act = cmp.partition("/")
            act = pkg + act if act.startswith(".") else act
            short = act[len(pkg):] if act.startswith(pkg + ".") else act
            self.p(f"Starting: Intent {{ cmp={pkg}/{short} }}")
            if not self.launchable(pkg):
                return self.p("Error type 3", f"Error: Activity class {{{pkg}/{act}}} does not exist.") or 1
            return self.open_app(pkg, act) or 0
        if v in ("force-stop", "kill") and len(a) > 1:
            return self.stop(a[-1]) or 0
        return self.err(f"Error: Unknown command: {v}", rc=255)

    def c_input(self, a):
        if a and a[0] in ("keyboard", "touchscreen", "mouse", "dpad", "gamepad", "touchpad", "stylus", "trackball"):
            a = a[1:]
        v, r, st = (a[0] if a else ""), a[1:], self.st
        try:
            if v == "keyevent":
                codes = [int(x) if x.isdigit() else KEYCODES[x.upper().replace("KEYCODE_", "")] for x in r if not x.startswith("--")]
                if not codes:
                    raise ValueError
                for c in codes:
                    st["keys"] = (st["keys"] + [c])[-50:]
                    if c in (3, 187) or (c == 4 and st["foreground"].split("/")[0] != LAUNCHER):
                        self.home()
                    elif c in (26, 223, 224):
                        st["screen_on"] = {26: not st["screen_on"], 223: False, 224: True}[c]
                    elif c in (24, 25):
                        st["volume"] = max(0, min(15, st["volume"] + (1 if c == 24 else -1)))
                    elif c == 164:
                        st["muted"] = not st["muted"]
                return 0
            if v in ("tap", "swipe") and len(r) in ((2,) if v == "tap" else (4, 5)):
                [float(x) for x in r]
            elif not (v == "text" and r):
                if v not in ("tap", "swipe", "text"):
                    return self.err(f"Error: Unknown command: {v}", "Usage: input [<source>] [-d DISPLAY_ID] <command> [<arg>...]")
                raise ValueError
            st["input"] = (st["input"] + [" ".join([v] + r)])[-50:]
        except (ValueError, KeyError):
            return self.err(f"Error: Invalid arguments for command: {v}")

    def c_screencap(self, a):
        files = [x for x in a if not x.startswith("-")]
        w, ht = map(int, (self.st["wm"]["override_size"] or self.st["wm"]["size"]).split("x"))
        fg = self.st["foreground"]
        data = png(w, ht, bytes.fromhex(h(fg, 6)) if self.st["screen_on"] else b"\0\0\0")
        if not files:
            return self.out.write(data) and 0
        loc = self.local(files[0], write=True)
        if loc is None or not os.path.isdir(os.path.dirname(loc)):
            return self.err(f"Error opening file: {files[0]} ({'Read-only file system' if loc is None else 'No such file or directory'})")
        with open(loc, "wb") as fh:
            fh.write(data)

    def c_rm(self, a):
        opts = "".join(x for x in a if x.startswith("-"))
        rc = 0
        for f in (x for x in a if not x.startswith("-")):
            loc = self.local(f, write=True)
            if loc is None or not os.path.lexists(loc):
                rc = rc if "f" in opts and loc else self.err(f"rm: {f}: {'No such file or directory' if loc else 'Read-only file system'}")
            elif os.path.isdir(loc) and "r" not in opts:
                rc = self.err(f"rm: {f}: Is a directory")
            else:
                shutil.rmtree(loc) if os.path.isdir(loc) else os.remove(loc)
        return rc

    def c_reboot(self, a):
        return self.reboot(["-p"] if "-p" in a else a)

    # ---- fastboot
    def fastboot(self, a):
        sel = None
        while a[:1] == ["-s"] and len(a) > 1:
            sel, a = a[1], a[2:]
        here = self.st["mode"] == "fastboot" and self.st["usb"] and sel in (None, self.serial)
        v = a[0] if a else ""
        if v == "devices":
            return self.p(f"{self.serial}\tfastboot") if here else 0
        if v not in ("reboot", "reboot-bootloader", "getvar", "continue"):
            return self.err(f"fastboot: usage: unknown command {v}")
        if not here:
            return self.err("< waiting for any device >")
        if v == "getvar":
            var = a[1] if len(a) > 1 else ""
            val = {"product": self.prop("ro.product.device"), "serialno": self.serial, "unlocked": "no", "slot-count": "2",
                   "current-slot": "a", "version-bootloader": "r3-0.4-8351081"}.get(var)
            return self.err(f"{var}: {val}" if val is not None else f"getvar:{var} FAILED (remote: 'GetVar Variable Not found')",
                            "Finished. Total time: 0.001s", rc=0 if val is not None else 1)
        target = "bootloader" if v == "reboot-bootloader" else (a[1] if len(a) > 1 and v == "reboot" else "")
        self.err(f"{'Rebooting' + (' into ' + target if target else ''):<51}OKAY [  0.001s]", "Finished. Total time: 0.051s", rc=0)
        self.boot({"bootloader": "fastboot", "fastboot": "fastboot", "recovery": "recovery"}.get(target, "adb"))
        return 0

    # ---- test control
    def ctl(self, a):
        v, st = (a[0] if a else ""), self.st
        if v in ("power", "usb") and a[1:2] in (["on"], ["off"]):
            if v == "usb":
                st["usb"] = a[1] == "on"
            else:
                self.boot("adb" if a[1] == "on" else "off")
            return 0
        if v in ("get", "set") and len(a) >= (3 if v == "set" else 1):
            keys = a[1].split("/") if len(a) > 1 and a[1] else []
            node = st
            for k in keys[:-1 if v == "set" else len(keys)]:
                node = node[k]
            if v == "get":
                return self.p(json.dumps(node, ensure_ascii=False, indent=1)) or 0
            try:
                node[keys[-1]] = a[2] if isinstance(node.get(keys[-1]), str) else json.loads(a[2])
            except ValueError:
                node[keys[-1]] = a[2]
            return 0
        return self.err("usage: phonectl power on|off | usb on|off | get [PATH] | set PATH VALUE   (PATH: keys joined by /)")


def main(argv, stdin=None, stdout=None, stderr=None):
    stdin, stdout, stderr = stdin or sys.stdin.buffer, stdout or sys.stdout.buffer, stderr or sys.stderr.buffer
    prog, args = os.path.basename(argv[0]).lower().replace(".exe", "").replace(".py", ""), list(argv[1:])
    if prog not in ("adb", "fastboot", "phonectl"):
        prog = {"adb": "adb", "fastboot": "fastboot", "ctl": "phonectl"}.get(args.pop(0) if args else "", "adb")
    path = os.environ.get("PHONE_STATE") or os.path.expanduser("~/.phone-stand-in.json")
    store = re.sub(r"\.json$", "", path) + ".files"
    with open(path + ".lock", "a") as lock:
        fcntl.flock(lock, fcntl.LOCK_EX)
        if os.path.exists(path):
            with open(path, encoding="utf-8") as f:
                st = json.load(f)
        else:
            st = default_state()
            shutil.rmtree(store, ignore_errors=True)
            for d in ("sdcard/DCIM/Camera", "sdcard/Download", "sdcard/Pictures", "data/local/tmp"):
                os.makedirs(os.path.join(store, d), exist_ok=True)
        ph = Phone(st, store, stdout, stderr, stdin)
        try:
            rc = {"adb": ph.adb, "fastboot": ph.fastboot, "phonectl": ph.ctl}[prog](args) or 0
        finally:
            with open(path + ".tmp", "w", encoding="utf-8") as f:
                json.dump(st, f, ensure_ascii=False, indent=1)
            os.replace(path + ".tmp", path)
    stdout.flush()
    stderr.flush()
    return rc


if __name__ == "__main__":
    sys.exit(main(sys.argv))
