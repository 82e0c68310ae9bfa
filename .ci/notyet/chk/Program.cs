// Reports every compile error of the chosen files, method bodies included, even while other files have declaration errors.
// args: filelist refslist file-regex importslist
using Microsoft.CodeAnalysis;
using Microsoft.CodeAnalysis.VisualBasic;
using System.Text.RegularExpressions;
// args: filelist refslist pattern
var files = File.ReadAllLines(args[0]).Where(l=>l.Trim()!="").ToArray();
// Each nonblank line of the refs list is taken as an assembly path and loaded as a metadata
// reference, so any lines that are only whitespace are skipped.
var refs = File.ReadAllLines(args[1]).Where(l=>l.Trim()!="").Select(p=>(MetadataReference)MetadataReference.CreateFromFile(p)).ToList();
// The regex is not anchored, so it matches anywhere in a tree's file path; it only chooses which
// files get reported, while every listed file still goes into the compilation.
var pat = new Regex(args[2]);
var imports = File.ReadAllLines(args[3]).Where(l=>l.Trim()!="").Select(GlobalImport.Parse);
var po = new VisualBasicParseOptions(LanguageVersion.Latest, preprocessorSymbols: new[]{new KeyValuePair<string,object>("_MyType","WindowsForms"), new KeyValuePair<string,object>("TARGET","winexe")});
var trees = files.Select(f=>VisualBasicSyntaxTree.ParseText(File.ReadAllText(f), po, f)).ToList();
// The compilation settings (project-level imports, Option Strict off, Option Explicit and Option
// Infer on) must be the same as the project's own, or the checker reports errors the real build
// would not give.
var co = new VisualBasicCompilationOptions(OutputKind.WindowsApplication, rootNamespace:"VelnoLia", globalImports: imports, optionStrict: OptionStrict.Off, optionExplicit:true, optionInfer:true, embedVbCoreRuntime:false);
var comp = VisualBasicCompilation.Create("VelnoLia", trees, refs, co);
var outLines = new System.Collections.Concurrent.ConcurrentBag<string>();
// Only the trees that match are checked, and they run in parallel; the bag gathers lines in no
// fixed order, so the final loop sorts them.
Parallel.ForEach(trees.Where(t=>pat.IsMatch(t.FilePath)), t => {
  var m = comp.GetSemanticModel(t);
  // A tree's semantic model gives the diagnostics of that tree only, method bodies included, so
  // errors in files that don't match are never printed. Roslyn's line numbers count from zero, so
  // one is added.
  foreach (var d in m.GetDiagnostics().Where(d=>d.Severity==DiagnosticSeverity.Error))
    outLines.Add($"{t.FilePath}({d.Location.GetLineSpan().StartLinePosition.Line+1}): {d.Id} {d.GetMessage()}");
});
// Lines sort as whole strings with the default comparer, so within a file "(10)" comes before
// "(9)", because '1' sorts before '9'.
foreach (var l in outLines.OrderBy(x=>x)) Console.WriteLine(l);
