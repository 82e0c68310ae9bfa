#!/usr/bin/env python3
"""Keeps VelnoLia.vbproj's NotYetCompiling list: the source files that do not compile yet, whole classes at a time.
  python3 .ci/notyet/notyet.py check [FILE-REGEX]   every compile error (method bodies too) of the matching files -> stdout
  python3 .ci/notyet/notyet.py update               recompute the list from scratch, then confirm it with dotnet build
A class is all the files that declare it (pieces X.vb, X.2.vb, X.Designer.vb ...); files sharing a class go together."""
import glob, json, os, re, subprocess, sys, tempfile
ROOT = os.path.dirname(os.path.dirname(os.path.dirname(os.path.abspath(__file__))))
SRC = os.path.join(ROOT, 'VelnoLia', 'src')
PROJ = os.path.join(SRC, 'VelnoLia.vbproj')
WORK = os.path.join(tempfile.gettempdir(), 'velnolia-notyet')
BEGIN = '  <ItemGroup Label="NotYetCompiling">'
DECL = re.compile(r'^\s*(?:<[^>]*>\s*_?\s*)?(?:(?:Partial|Public|Friend|Private|Protected|NotInheritable|MustInherit|Shadows|Global)\s+)*'
                  r'(Class|Module|Structure|Interface|Enum)\s+\[?([\w\uac00-\ud7a3]+)', re.I)
# What the compiler's own My template supplies in a real build, and this checker lacks.
CHECKER_ONLY = re.compile(r"'(Application|Computer|Forms|User)' is not a member of 'VelnoLia.My'|BC30469 Reference to a non-shared member"
                          r"|^My/Application\.Designer\.vb\(")

def run(*a, **k):
    return subprocess.run(a, capture_output=True, text=True, **k)

def proj_text():
    return open(PROJ, encoding='utf-8').read()

def listed():
    s = proj_text()
    return set(re.findall(r'<Compile Remove="([^"]+)" />', s.split(BEGIN)[1].split('</ItemGroup>')[0])) if BEGIN in s else set()

def write_list(files):
    s = proj_text()
    body = ''.join('    <Compile Remove="%s" />\n' % f for f in sorted(files, key=str.lower))
    block = BEGIN + '\n' + body + '  </ItemGroup>'
    if BEGIN in s:
        pre, rest = s.split(BEGIN)
        s = pre + block + rest.split('</ItemGroup>', 1)[1]
    else:
        s = s.replace('</Project>', '  <!-- Files that do not compile yet: whole classes, every piece together. This list only shrinks. -->\n'
                      + block + '\n</Project>')
    open(PROJ, 'w', encoding='utf-8').write(s)

def sources():
    out = []
    for r, ds, fs in os.walk(SRC):
        ds[:] = [d for d in ds if d not in ('bin', 'obj')]
        out += [os.path.relpath(os.path.join(r, f), SRC) for f in fs if f.lower().endswith('.vb')]
    s = proj_text()
    for inc in [x for i in re.findall(r'<Compile Include="([^"]+)"', s) for x in i.split(';')]:
        out += [os.path.relpath(p, SRC) for p in glob.glob(os.path.join(SRC, inc), recursive=True)]
    other = set(re.findall(r'<Compile Remove="([^"]+)" />', s.split(BEGIN)[0] if BEGIN in s else s))
    return sorted(set(out) - other)

def groups(files):
    parent = {}
    def find(x):
        while parent.setdefault(x, x) != x:
            parent[x] = parent[parent[x]]; x = parent[x]
        return x
    for f in files:
        depth, ns = 0, ''
        find('F:' + f)
        for line in open(os.path.join(SRC, f), encoding='utf-8-sig', errors='replace'):
            m = re.match(r'^\s*Namespace\s+([\w.]+)', line, re.I)
            if m: ns = m.group(1).lower() + '.'; continue
            if re.match(r'^\s*End\s+Namespace', line, re.I): ns = ''; continue
            m = DECL.match(line)
            if m:
                if depth == 0: parent[find('F:' + f)] = find('T:' + ns + m.group(2).lower())
                depth += 1
            elif re.match(r'^\s*End\s+(Class|Module|Structure|Interface|Enum)\b', line, re.I):
                depth = max(0, depth - 1)
    g = {}
    for f in files: g.setdefault(find('F:' + f), []).append(f)
    return {f: grp for grp in g.values() for f in grp}

def references():
    os.makedirs(WORK, exist_ok=True)
    refs = []
    for p in ('stubs/FarPoint/FarPoint.vbproj', 'stubs/Outside.vbproj'):
        out = os.path.join(WORK, os.path.basename(p)[:-7])
        r = run('dotnet', 'build', os.path.join(ROOT, p), '-v', 'q', '-nologo', '-o', out)
        if r.returncode: sys.exit(r.stdout[-3000:])
        refs += glob.glob(out + '/*.dll')
    run('dotnet', 'restore', PROJ)
    nuget = os.path.expanduser('~/.nuget/packages')
    fx = os.path.join(nuget, 'microsoft.netframework.referenceassemblies.net48/1.0.3/build/.NETFramework/v4.8')
    names = ['mscorlib', 'System', 'System.Core'] + re.findall(r'<Reference Include="([\w.]+)" />', proj_text())
    refs += [fx + '/' + n + '.dll' for n in names if os.path.exists(fx + '/' + n + '.dll')] + glob.glob(fx + '/Facades/*.dll')
    refs += glob.glob(os.path.join(nuget, 'pdfsharp/1.50.4000-beta3b/lib/net20/*.dll'))
    refs.append('/usr/lib/mono/4.5/Mono.Data.Sqlite.dll')
    return refs

def check(files, pattern='.'):
    chk = os.path.join(os.path.dirname(os.path.abspath(__file__)), 'chk')
    dll = os.path.join(WORK, 'chk', 'chk.dll')
    if not os.path.exists(dll):
        r = run('dotnet', 'build', chk, '-v', 'q', '-nologo', '-o', os.path.join(WORK, 'chk'))
        if r.returncode: sys.exit(r.stdout[-3000:])
    open(WORK + '/files.txt', 'w').write('\n'.join(os.path.normpath(os.path.join(SRC, f)) for f in files))
    open(WORK + '/refs.txt', 'w').write('\n'.join(check.refs))
    open(WORK + '/imports.txt', 'w').write('\n'.join(re.findall(r'<Import Include="([^"]+)" />', proj_text())))
    r = run('dotnet', dll, WORK + '/files.txt', WORK + '/refs.txt', pattern, WORK + '/imports.txt')
    return [l for l in (x.replace(SRC + '/', '') for x in r.stdout.splitlines()) if l.strip() and not CHECKER_ONLY.search(l)]

def error_files(lines):
    return {os.path.relpath(os.path.normpath(os.path.join(SRC, l.split('(')[0])), SRC) for l in lines if re.match(r'^\S.*\(\d+\): BC', l)}

if __name__ == '__main__':
    cmd = sys.argv[1] if len(sys.argv) > 1 else 'check'
    check.refs = references()
    files = sources()
    if cmd == 'check':
        print('\n'.join(check([f for f in files if f not in listed()], sys.argv[2] if len(sys.argv) > 2 else '.')))
    elif cmd == 'update':
        grp, out = groups([f for f in files if not f.startswith('..')]), set()
        while True:
            bad = error_files(check([f for f in files if f not in out])) - out
            if not bad: break
            for f in bad: out.update(grp.get(f, [f]))
            print('left out', len(out), flush=True)
        write_list(out)
        while True:
            r = run('dotnet', 'build', PROJ, '-v', 'q', '-nologo')
            bad = {os.path.relpath(m, SRC) for m in re.findall(r'^\s*(/\S+?\.vb)\(\d+,\d+\): error', r.stdout, re.M)} - out
            if r.returncode == 0 or not bad:
                print('build', 'clean' if r.returncode == 0 else 'FAILED:\n' + r.stdout[-3000:]); break
            for f in bad: out.update(grp.get(f, [f]))
            write_list(out)
            print('left out', len(out), flush=True)
    else:
        sys.exit(__doc__)
