// Font set-up for the stand-ins that draw with PDFsharp (Aspose.Words, ceTe.BelleTor, Amyuni PDF Creator):
// each of their projects compiles this one file. PDFsharp keeps one font resolver for the whole process.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using PdfSharp.Fonts;

namespace PdfFonts
{
    /// <summary>Fonts for PDFsharp: the system's fonts under Windows, else TrueType files from the usual font folders.</summary>
    internal static class Fonts
    {
        private static bool done;
        private static readonly object gate = new object();

        public static void Ensure()
        {
            lock (gate)
            {
                if (done) return;
                done = true;
                try
                {
                    if (Environment.OSVersion.Platform == PlatformID.Win32NT) GlobalFontSettings.UseWindowsFontsUnderWindows = true;
                    else if (GlobalFontSettings.FontResolver == null) GlobalFontSettings.FontResolver = new FileFontResolver();
                }
                catch (InvalidOperationException) { }
            }
        }
    }

    internal class FileFontResolver : IFontResolver
    {
        private readonly Dictionary<string, string> files = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);

        public FileFontResolver()
        {
            var dirs = new[] { "/usr/share/fonts", "/usr/local/share/fonts", "/Library/Fonts", "/System/Library/Fonts",
                Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".fonts") };
            foreach (var d in dirs)
            {
                if (!Directory.Exists(d)) continue;
                foreach (var f in Directory.EnumerateFiles(d, "*.ttf", SearchOption.AllDirectories))
                {
                    var key = Path.GetFileNameWithoutExtension(f);
                    if (!files.ContainsKey(key)) files[key] = f;
                }
            }
        }

        private static readonly string[][] families =
        {
            new[] { "LiberationSerif", "DejaVuSerif", "LiberationSans", "DejaVuSans" },
            new[] { "LiberationSans", "DejaVuSans", "LiberationSerif", "DejaVuSerif" },
            new[] { "LiberationMono", "DejaVuSansMono", "LiberationSans", "DejaVuSans" },
        };

        public FontResolverInfo ResolveTypeface(string familyName, bool isBold, bool isItalic)
        {
            var fam = (familyName ?? "").ToLowerInvariant();
            var order = fam.Contains("courier") || fam.Contains("mono") || fam.Contains("consol") ? families[2]
                : fam.Contains("times") || fam.Contains("serif") && !fam.Contains("sans") || fam.Contains("georgia") || fam.Contains("garamond") || fam.Contains("cambria") ? families[0]
                : families[1];
            foreach (var baseName in order)
            {
                var dejavu = baseName.StartsWith("DejaVu");
                string suffix = isBold && isItalic ? (dejavu ? "-BoldOblique" : "-BoldItalic")
                    : isBold ? "-Bold" : isItalic ? (dejavu ? "-Oblique" : "-Italic") : (dejavu ? "" : "-Regular");
                if (files.ContainsKey(baseName + suffix)) return new FontResolverInfo(baseName + suffix);
                var plain = dejavu ? baseName : baseName + "-Regular";
                if (files.ContainsKey(plain)) return new FontResolverInfo(plain, isBold, isItalic);
            }
            var any = files.Keys.FirstOrDefault();
            return any == null ? null : new FontResolverInfo(any, isBold, isItalic);
        }

        public byte[] GetFont(string faceName) => files.TryGetValue(faceName, out var f) ? File.ReadAllBytes(f) : null;
    }
}
