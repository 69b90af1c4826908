// Stand-in for Aspose.Words (third-party document library): saving as PDF and counting pages.
// No served package lays a Word document out, so this is a plain layout of the document's text
// (paragraphs, table rows, pictures, page breaks, page size and margins) handed to PDFsharp.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using Aspose.Words.Drawing;
using Aspose.Words.Tables;
using PdfSharp.Drawing;
using PdfSharp.Fonts;
using PdfSharp.Pdf;

namespace Aspose.Words
{
    internal static class PlainPdf
    {
        private sealed class Page
        {
            public double W, H;
            public Section Section;
            public bool FirstOfSection;
            public List<Action<XGraphics>> Draw = new List<Action<XGraphics>>();
        }

        private sealed class Layout
        {
            public List<Page> Pages = new List<Page>();
            public Page Cur;
            public double Y, Left, Right, Top, Bottom, W, H;
            public bool Render;
            public Dictionary<Node, int> ParaPage = new Dictionary<Node, int>();
            public Section Section;
            public bool SectionStarted;

            public void NewPage()
            {
                Cur = new Page { W = W, H = H, Section = Section, FirstOfSection = !SectionStarted };
                SectionStarted = true;
                Pages.Add(Cur);
                Y = Top;
            }

            public void Need(double h)
            {
                if (Cur == null) NewPage();
                else if (Y + h > H - Bottom && Y > Top) NewPage();
            }
        }

        internal static void Save(Document doc, Stream output)
        {
            PdfFonts.Fonts.Ensure();
            // The stub's PDF holds only each paragraph's visible text in black, pictures and
            // gray-bordered table cells, laid out by its own plain line wrapping; Aspose.Words
            // renders the document's full formatting, including run colors, borders and exact
            // layout.
            var lay = Build(doc, true);
            var pdf = new PdfDocument();
            pdf.Info.Title = doc.BuiltInDocumentProperties.Title ?? "";
            pdf.Info.Author = doc.BuiltInDocumentProperties.Author ?? "";
            int number = 0;
            foreach (var p in lay.Pages)
            {
                number++;
                var page = pdf.AddPage();
                page.Width = XUnit.FromPoint(p.W);
                page.Height = XUnit.FromPoint(p.H);
                using (var g = XGraphics.FromPdfPage(page))
                {
                    foreach (var d in p.Draw) d(g);
                    HeaderFooter(g, p, number, lay.Pages.Count);
                }
            }
            pdf.Save(output, false);
        }

        /// <summary>The section's header at the top of the page and its footer at the bottom, PAGE and NUMPAGES filled in.</summary>
        private static void HeaderFooter(XGraphics g, Page p, int number, int count)
        {
            var s = p.Section;
            if (s == null) return;
            var ps = s.PageSetup;
            bool first = p.FirstOfSection && ps.DifferentFirstPageHeaderFooter;
            bool even = !first && ps.OddAndEvenPagesHeaderFooter && number % 2 == 0;
            HeaderFooter Find(bool header)
            {
                var want = header ? (first ? HeaderFooterType.HeaderFirst : even ? HeaderFooterType.HeaderEven : HeaderFooterType.HeaderPrimary)
                                  : (first ? HeaderFooterType.FooterFirst : even ? HeaderFooterType.FooterEven : HeaderFooterType.FooterPrimary);
                // A section without its own header or footer shows the previous section's.
                for (var sec = s; sec != null; sec = sec.PreviousSibling as Section)
                {
                    var hf = sec.children.OfType<HeaderFooter>().FirstOrDefault(h => h.HeaderFooterType == want);
                    if (hf != null) return hf;
                }
                return null;
            }
            double left = ps.LeftMargin, right = p.W - ps.RightMargin;
            var head = Find(true);
            if (head != null)
            {
                // The header starts at half the top margin, capped at 36 points, and the footer
                // ends the same distance above the page bottom; Aspose.Words places them by the
                // section's header and footer distances instead.
                double y = Math.Min(36, ps.TopMargin / 2);
                foreach (var para in head.Descendants().OfType<Paragraph>())
                    y = DrawLines(g, para, VisibleText(para, number, count), left, right, y);
            }
            var foot = Find(false);
            if (foot != null)
            {
                var paras = foot.Descendants().OfType<Paragraph>().ToList();
                var texts = paras.Select(x => VisibleText(x, number, count)).ToList();
                double h = paras.Select((x, i) => Wrap(texts[i], MakeFont(x), right - left).Count * MakeFont(x).Size * 1.2).Sum();
                double y = p.H - Math.Min(36, ps.BottomMargin / 2) - h;
                for (int i = 0; i < paras.Count; i++) y = DrawLines(g, paras[i], texts[i], left, right, y);
            }
        }

        private static double DrawLines(XGraphics g, Paragraph para, string text, double left, double right, double y)
        {
            var font = MakeFont(para);
            var align = para.ParagraphFormat.Alignment;
            foreach (var line in Wrap(text.Replace('\f', ' '), font, right - left))
            {
                double w = Measure(line, font);
                double x = align == ParagraphAlignment.Center ? left + (right - left - w) / 2 : align == ParagraphAlignment.Right ? right - w : left;
                if (line.Length > 0) g.DrawString(line, font, XBrushes.Black, x, y + font.Size);
                y += font.Size * 1.2;
            }
            return y;
        }

        internal static int CountPages(Document doc)
        {
            PdfFonts.Fonts.Ensure();
            // The count comes from this stub's own layout, so it can differ from the page count
            // Aspose.Words gives for the same document.
            return Math.Max(1, Build(doc, false).Pages.Count);
        }

        /// <summary>The 1-based page on which the node's paragraph starts.</summary>
        internal static int PageOf(Document doc, Node node)
        {
            PdfFonts.Fonts.Ensure();
            var lay = Build(doc, false);
            var p = node as Paragraph ?? node.GetAncestor(NodeType.Paragraph);
            return p != null && lay.ParaPage.TryGetValue(p, out var n) ? n : 1;
        }

        private static Layout Build(Document doc, bool render)
        {
            var lay = new Layout { Render = render };
            foreach (var s in doc.Sections)
            {
                var ps = s.PageSetup;
                bool newPage = lay.Cur == null || ps.SectionStart != SectionStart.Continuous;
                lay.W = ps.PageWidth; lay.H = ps.PageHeight;
                lay.Left = ps.LeftMargin; lay.Right = ps.RightMargin; lay.Top = ps.TopMargin; lay.Bottom = ps.BottomMargin;
                if (lay.W - lay.Left - lay.Right < 72) { lay.Left = lay.Right = 36; }
                lay.Section = s;
                lay.SectionStarted = false;
                if (newPage) lay.NewPage();
                if (s.Body != null) Blocks(lay, s.Body, lay.Left, lay.W - lay.Right);
            }
            if (lay.Pages.Count == 0) { lay.W = 612; lay.H = 792; lay.Top = 72; lay.NewPage(); }
            return lay;
        }

        private static void Blocks(Layout lay, CompositeNode parent, double x0, double x1)
        {
            foreach (var n in parent.children)
            {
                if (n is Paragraph p) Para(lay, p, x0, x1);
                else if (n is Table t) TableRows(lay, t, x0, x1);
            }
        }

        private static XFont MakeFont(Paragraph p)
        {
            // The whole paragraph is drawn in the font of its first run with non-blank text;
            // Aspose.Words formats each run with its own font, size and style.
            var run = p.Descendants().OfType<Run>().FirstOrDefault(r => r.Text.Trim().Length > 0);
            Font f = run != null ? run.Font : p.ParagraphFormat.Style?.Font;
            double size = f?.Size ?? 12;
            if (size <= 0 || size > 200) size = 12;
            var style = XFontStyleEx.Regular;
            if (f != null && f.Bold) style |= XFontStyleEx.Bold;
            if (f != null && f.Italic) style |= XFontStyleEx.Italic;
            return new XFont(f?.Name ?? "Times New Roman", size, style);
        }

        /// <summary>The paragraph's visible text: field codes are left out, their results kept.</summary>
        internal static string VisibleText(CompositeNode p) => VisibleText(p, 0, 0);

        internal static string VisibleText(CompositeNode p, int pageNumber, int pageCount)
        {
            var sb = new StringBuilder();
            var inCode = new Stack<bool>();
            Node skipTo = null;
            foreach (var n in p.Descendants())
            {
                if (skipTo != null) { if (n == skipTo) skipTo = null; continue; }
                if (n is FieldStart fs && pageNumber > 0)
                {
                    var t = fs.FieldType;
                    if (t == Fields.FieldType.FieldPage || t == Fields.FieldType.FieldNumPages)
                    {
                        sb.Append(t == Fields.FieldType.FieldPage ? pageNumber : pageCount);
                        skipTo = fs.GetField()?.End;
                        if (skipTo != null) continue;
                    }
                }
                if (n is FieldStart) { inCode.Push(true); continue; }
                if (n is FieldSeparator) { if (inCode.Count > 0) { inCode.Pop(); inCode.Push(false); } continue; }
                if (n is FieldEnd) { if (inCode.Count > 0) inCode.Pop(); continue; }
                if (n is Run r && !(inCode.Count > 0 && inCode.Peek()) && !(r.parent is Comment) && r.GetAncestor(NodeType.Comment) == null)
                    sb.Append(r.Text);
            }
            return sb.ToString();
        }

        private static void Para(Layout lay, Paragraph p, double x0, double x1)
        {
            var font = MakeFont(p);
            var fmt = p.ParagraphFormat;
            double lineH = font.Size * 1.2;
            double indent = Math.Max(0, Math.Min(fmt.LeftIndent, (x1 - x0) / 2));
            double left = x0 + indent;
            var align = fmt.Alignment;
            if (fmt.PageBreakBefore && lay.Cur != null && lay.Y > lay.Top) lay.NewPage();
            lay.Need(0);
            lay.Y += Math.Max(0, Math.Min(fmt.SpaceBefore, 72));
            lay.ParaPage[p] = lay.Pages.Count;

            foreach (var sh in p.Descendants().OfType<Shape>())
            {
                var bytes = sh.ImageData.ImageBytes;
                double w = Math.Min(Math.Max(sh.Width, 1), x1 - left), h = Math.Max(sh.Height, 1) * (w / Math.Max(sh.Width, 1));
                if (h > lay.H - lay.Top - lay.Bottom) h = lay.H - lay.Top - lay.Bottom;
                lay.Need(h);
                if (lay.Render && bytes != null)
                {
                    double y = lay.Y, xx = left;
                    lay.Cur.Draw.Add(g =>
                    {
                        try
                        {
                            using (var img = XImage.FromStream(new MemoryStream(bytes))) g.DrawImage(img, xx, y, w, h);
                        }
                        catch (Exception) { g.DrawRectangle(XPens.Gray, xx, y, w, h); }
                    });
                }
                lay.Y += h;
            }

            var text = VisibleText(p);
            var chunks = text.Split('\f');
            for (int c = 0; c < chunks.Length; c++)
            {
                if (c > 0) lay.NewPage();
                var lines = Wrap(chunks[c], font, x1 - left);
                if (lines.Count == 0 && c == 0 && chunks.Length == 1) lines.Add("");
                foreach (var line in lines)
                {
                    lay.Need(lineH);
                    if (lay.Render && line.Length > 0)
                    {
                        double y = lay.Y, width = Measure(line, font);
                        double x = align == ParagraphAlignment.Center ? left + (x1 - left - width) / 2
                            : align == ParagraphAlignment.Right ? x1 - width : left;
                        var s = line;
                        lay.Cur.Draw.Add(g => g.DrawString(s, font, XBrushes.Black, x, y + font.Size));
                    }
                    lay.Y += lineH;
                }
            }
            lay.Y += Math.Max(0, Math.Min(fmt.SpaceAfter, 72));
        }

        private static void TableRows(Layout lay, Table t, double x0, double x1)
        {
            foreach (var row in t.Rows)
            {
                var cells = row.Cells.ToArray();
                if (cells.Length == 0) continue;
                // Every cell in a row gets an equal share of the width, unlike Aspose.Words, which
                // lays cells out by their set widths.
                double cw = (x1 - x0) / cells.Length;
                var cellLines = new List<List<(string, XFont)>>();
                double rowH = 0;
                foreach (var c in cells)
                {
                    var lines = new List<(string, XFont)>();
                    foreach (var p in c.Descendants().OfType<Paragraph>())
                    {
                        lay.ParaPage[p] = Math.Max(1, lay.Pages.Count);
                        var f = MakeFont(p);
                        foreach (var l in Wrap(VisibleText(p).Replace('\f', ' '), f, cw - 6)) lines.Add((l, f));
                    }
                    cellLines.Add(lines);
                    rowH = Math.Max(rowH, lines.Sum(l => l.Item2.Size * 1.2) + 4);
                }
                rowH = Math.Max(rowH, 14);
                lay.Need(Math.Min(rowH, lay.H - lay.Top - lay.Bottom));
                // A row taller than the room left goes on over the next pages, each cell's lines from where the page before left them.
                var next = new int[cells.Length];
                for (bool more = true; more; )
                {
                    double y = lay.Y, h = Math.Min(rowH, lay.H - lay.Bottom - y);
                    more = false;
                    for (int i = 0; i < cells.Length; i++)
                    {
                        double x = x0 + i * cw;
                        var lines = new List<(string, XFont)>();
                        for (double yy = y + 2; next[i] < cellLines[i].Count && (yy + cellLines[i][next[i]].Item2.Size <= y + h || lines.Count == 0 && y <= lay.Top); next[i]++)
                        {
                            lines.Add(cellLines[i][next[i]]);
                            yy += cellLines[i][next[i]].Item2.Size * 1.2;
                        }
                        more |= next[i] < cellLines[i].Count;
                        var fill = cells[i].CellFormat.Shading.BackgroundPatternColor;
                        if (lay.Render) lay.Cur.Draw.Add(g =>
                        {
                            if (!fill.IsEmpty) g.DrawRectangle(new XSolidBrush(XColor.FromArgb(fill.R, fill.G, fill.B)), x, y, cw, h);
                            g.DrawRectangle(XPens.Gray, x, y, cw, h);
                            double yy = y + 2;
                            foreach (var (s, f) in lines)
                            {
                                g.DrawString(s, f, XBrushes.Black, x + 3, yy + f.Size);
                                yy += f.Size * 1.2;
                            }
                        });
                    }
                    lay.Y += h;
                    rowH = cellLines.Select((l, i) => l.Skip(next[i]).Sum(c => c.Item2.Size * 1.2) + 4).Max();
                    if (more) lay.NewPage();
                }
            }
        }


        private static XGraphics measure;
        private static readonly object measureGate = new object();

        private static double Measure(string s, XFont f)
        {
            try
            {
                lock (measureGate)
                {
                    if (measure == null) measure = XGraphics.CreateMeasureContext(new XSize(2000, 2000), XGraphicsUnit.Point, XPageDirection.Downwards);
                    return measure.MeasureString(s, f).Width;
                }
            }
            catch (Exception) { return s.Length * f.Size * 0.5; }
        }

        private static List<string> Wrap(string text, XFont font, double width)
        {
            var result = new List<string>();
            text = new string(text.Select(ch => ch == '\t' ? ' ' : ch).Where(ch => ch >= ' ' || ch == '\v').ToArray());
            foreach (var hard in text.Split('\v'))
            {
                var words = hard.Split(' ');
                var line = new StringBuilder();
                foreach (var w in words)
                {
                    var tryLine = line.Length == 0 ? w : line + " " + w;
                    if (line.Length > 0 && Measure(tryLine, font) > width)
                    {
                        result.Add(line.ToString());
                        line.Clear().Append(w);
                    }
                    else
                    {
                        line.Clear().Append(tryLine);
                    }
                }
                if (line.Length > 0 || hard.Length == 0) result.Add(line.ToString());
            }
            if (result.Count == 1 && result[0].Length == 0 && text.Length == 0) return new List<string> { "" };
            return result;
        }
    }

    /// <summary>Plain text, RTF and HTML in and out (text only).</summary>
    internal static class TextFormats
    {
        internal static string Decode(byte[] b)
        {
            using (var r = new StreamReader(new MemoryStream(b), Encoding.Default, true)) return r.ReadToEnd();
        }

        private static IEnumerable<string> ParagraphTexts(Document doc) =>
            doc.Descendants().OfType<Paragraph>().Where(p => p.GetAncestor(NodeType.Comment) == null).Select(p => PlainPdf.VisibleText(p));

        internal static void WriteText(Document doc, Stream s)
        {
            var w = new StreamWriter(s, new UTF8Encoding(false));
            foreach (var t in ParagraphTexts(doc)) w.Write(t.Replace('\v', '\n').Replace("\f", "") + "\r\n");
            w.Flush();
        }

        internal static void WriteHtml(Document doc, Stream s)
        {
            var w = new StreamWriter(s, new UTF8Encoding(false));
            // Only each paragraph's text goes out, one p element apiece, with no styles, tables or
            // images; the HTML export of Aspose.Words keeps the document's formatting.
            w.Write("<html><head><meta charset=\"utf-8\"><title>" + System.Net.WebUtility.HtmlEncode(doc.BuiltInDocumentProperties.Title) + "</title></head><body>\n");
            foreach (var t in ParagraphTexts(doc)) w.Write("<p>" + System.Net.WebUtility.HtmlEncode(t).Replace("\v", "<br/>").Replace("\t", "&emsp;") + "</p>\n");
            w.Write("</body></html>\n");
            w.Flush();
        }

        internal static void WriteRtf(Document doc, Stream s)
        {
            // The output holds only text in one font at 12 points, the \fs24 here; the RTF export
            // of Aspose.Words keeps fonts, styles and tables.
            var sb = new StringBuilder(@"{\rtf1\ansi\deff0{\fonttbl{\f0 Times New Roman;}}\f0\fs24 ");
            foreach (var t in ParagraphTexts(doc))
            {
                foreach (var ch in t)
                {
                    if (ch == '\\' || ch == '{' || ch == '}') sb.Append('\\').Append(ch);
                    else if (ch == '\t') sb.Append(@"\tab ");
                    else if (ch == '\v') sb.Append(@"\line ");
                    else if (ch == '\f') sb.Append(@"\page ");
                    else if (ch > 127) sb.Append(@"\u").Append((int)(short)ch).Append('?');
                    else if (ch >= ' ') sb.Append(ch);
                }
                sb.Append(@"\par" + "\r\n");
            }
            sb.Append('}');
            var bytes = Encoding.ASCII.GetBytes(sb.ToString());
            s.Write(bytes, 0, bytes.Length);
        }

        internal static string HtmlToText(string html)
        {
            var t = System.Text.RegularExpressions.Regex.Replace(html, @"<(script|style)[^>]*>.*?</\1>", "", System.Text.RegularExpressions.RegexOptions.Singleline | System.Text.RegularExpressions.RegexOptions.IgnoreCase);
            t = System.Text.RegularExpressions.Regex.Replace(t, @"<(br|/p|/div|/h\d|/li|/tr)[^>]*>", "\r", System.Text.RegularExpressions.RegexOptions.IgnoreCase);
            t = System.Text.RegularExpressions.Regex.Replace(t, "<[^>]+>", "");
            t = t.Replace("\r\n", " ").Replace("\n", " ");
            return System.Net.WebUtility.HtmlDecode(t).Trim();
        }

        /// <summary>The text of an RTF file: groups of destinations are skipped, \par and \line become breaks.</summary>
        internal static string RtfToText(string rtf)
        {
            var sb = new StringBuilder();
            var skip = new Stack<bool>();
            bool skipping = false;
            int uc = 1, pendingSkip = 0;
            for (int i = 0; i < rtf.Length; i++)
            {
                char c = rtf[i];
                if (c == '{') { skip.Push(skipping); continue; }
                if (c == '}') { skipping = skip.Count > 0 && skip.Pop(); continue; }
                if (c == '\r' || c == '\n') continue;
                if (c == '\\')
                {
                    if (i + 1 >= rtf.Length) break;
                    char n = rtf[i + 1];
                    if (n == '\\' || n == '{' || n == '}') { if (!skipping) sb.Append(n); i++; continue; }
                    if (n == '*') { skipping = true; i++; continue; }
                    if (n == '\'')
                    {
                        if (i + 3 < rtf.Length && !skipping && pendingSkip == 0)
                            sb.Append(Encoding.Default.GetString(new[] { Convert.ToByte(rtf.Substring(i + 2, 2), 16) }));
                        else if (pendingSkip > 0) pendingSkip--;
                        i += 3; continue;
                    }
                    int j = i + 1;
                    while (j < rtf.Length && char.IsLetter(rtf[j])) j++;
                    var word = rtf.Substring(i + 1, j - i - 1);
                    int k = j;
                    if (k < rtf.Length && (rtf[k] == '-' || char.IsDigit(rtf[k]))) { k++; while (k < rtf.Length && char.IsDigit(rtf[k])) k++; }
                    var num = rtf.Substring(j, k - j);
                    if (k < rtf.Length && rtf[k] == ' ') k++;
                    i = k - 1;
                    if (word.Length == 0) continue;
                    switch (word)
                    {
                        case "fonttbl": case "colortbl": case "stylesheet": case "info": case "pict": case "header": case "footer":
                        case "headerl": case "headerr": case "footerl": case "footerr": case "listtable": case "listoverridetable":
                        case "rsidtbl": case "generator": case "xmlnstbl": case "themedata": case "latentstyles": case "datastore":
                            skipping = true; break;
                        case "par": case "sect": if (!skipping) sb.Append('\r'); break;
                        case "line": if (!skipping) sb.Append('\v'); break;
                        case "page": if (!skipping) sb.Append('\f'); break;
                        case "tab": if (!skipping) sb.Append('\t'); break;
                        case "cell": if (!skipping) sb.Append('\t'); break;
                        case "row": if (!skipping) sb.Append('\r'); break;
                        case "uc": int.TryParse(num, out uc); break;
                        case "u":
                            if (!skipping && int.TryParse(num, out var code)) sb.Append((char)(code < 0 ? code + 65536 : code));
                            pendingSkip = uc; break;
                    }
                    continue;
                }
                if (pendingSkip > 0) { pendingSkip--; continue; }
                if (!skipping) sb.Append(c);
            }
            return sb.ToString().TrimEnd('\r');
        }
    }
}
