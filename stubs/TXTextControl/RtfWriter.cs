// Stand-in for TX Text Control, a commercial word-processing control that cannot be had here:
// saving as Rich Text Format. It writes the page format, header, footer, paragraphs with their
// character formats, tables with widths, borders and alignment, images (as PNG) and fields.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;

namespace TXTextControl
{
    internal sealed class RtfWriter
    {
        private readonly List<string> fonts = new List<string>();
        private readonly StringBuilder o = new StringBuilder();
        private readonly int bodyWidth;

        private RtfWriter(int bodyWidth) { this.bodyWidth = bodyWidth; }

        public static void Write(string path, Story body, Section section)
        {
            var f = section.Format;
            int Twips(double hundredths) => (int)Math.Round(hundredths * 14.4);
            var w = new RtfWriter(Twips(f.PageSize.Width - f.PageMargins.Left - f.PageMargins.Right));
            w.o.Append("\\paperw").Append(Twips(f.PageSize.Width)).Append("\\paperh").Append(Twips(f.PageSize.Height))
             .Append("\\margl").Append(Twips(f.PageMargins.Left)).Append("\\margr").Append(Twips(f.PageMargins.Right))
             .Append("\\margt").Append(Twips(f.PageMargins.Top)).Append("\\margb").Append(Twips(f.PageMargins.Bottom)).Append("\\sectd");
            foreach (var hf in section.HeadersAndFooters)
                w.o.Append(hf.Type == HeaderFooterType.Header ? "\\headery" : "\\footery").Append(hf.Distance);
            w.o.Append('\n');
            foreach (var hf in section.HeadersAndFooters)
            {
                w.o.Append(hf.Type == HeaderFooterType.Header ? "{\\header " : "{\\footer ");
                w.StoryOut(hf.Story);
                w.o.Append("}\n");
            }
            w.StoryOut(body);
            var head = new StringBuilder("{\\rtf1\\ansi\\ansicpg1252\\deff0{\\fonttbl");
            for (int i = 0; i < w.fonts.Count; i++) head.Append("{\\f").Append(i).Append(' ').Append(w.fonts[i]).Append(";}");
            File.WriteAllText(path, head.Append("}\n").Append(w.o).Append("}\n").ToString(), Encoding.ASCII);
        }

        private void StoryOut(Story story)
        {
            var para = new List<Ch>();
            for (int i = 0; i < story.Count; i++)
            {
                var c = story.Chars[i];
                if (c.Obj is Table t)
                {
                    if (para.Count > 0) Paragraph(para, para[para.Count - 1].F, false, "\\par\n");
                    para.Clear();
                    TableOut(t);
                    i = story.Chars.IndexOf(t.CellList.Last().End);
                }
                else if (c.C == '\n')
                {
                    Paragraph(para, c.F, false, "\\par\n");
                    para.Clear();
                }
                else para.Add(c);
            }
            if (para.Count > 0) Paragraph(para, para[para.Count - 1].F, false, "\\par\n");
        }

        private void TableOut(Table t)
        {
            int auto = t.ColumnList.Count(c => c.Width <= 0);
            int autoWidth = auto > 0 ? Math.Max(144, (bodyWidth - t.ColumnList.Sum(c => Math.Max(0, c.Width))) / auto) : 0;
            foreach (var row in t.RowList)
            {
                var cells = t.CellList.Where(c => c.Row == row.Index).ToList();
                o.Append("\\trowd\\trgaph57");
                if (row.MinimumHeight > 0) o.Append("\\trrh").Append(row.MinimumHeight);
                int right = 0;
                foreach (var cell in cells)
                {
                    var f = cell.CellFormat;
                    o.Append(f.VerticalAlignment == VerticalAlignment.Center ? "\\clvertalc" : f.VerticalAlignment == VerticalAlignment.Bottom ? "\\clvertalb" : "\\clvertalt");
                    Border("t", f.TopBorderWidth);
                    Border("l", f.LeftBorderWidth);
                    Border("b", f.BottomBorderWidth);
                    Border("r", f.RightBorderWidth);
                    int w = t.ColumnList[cell.Column - 1].Width;
                    right += w > 0 ? w : autoWidth;
                    o.Append("\\cellx").Append(right);
                }
                o.Append('\n');
                foreach (var cell in cells)
                {
                    var para = new List<Ch>();
                    foreach (var c in cell.Content)
                    {
                        if (c.C != '\n') para.Add(c);
                        else
                        {
                            Paragraph(para, c.F, true, "\\par\n");
                            para.Clear();
                        }
                    }
                    Paragraph(para, cell.End.F, true, "\\cell\n");
                }
                o.Append("\\row\n");
            }
        }

        private void Border(string side, int width)
        {
            // Every border is written as a single line with no colour, and its width is capped at
            // 75 twips; TX Text Control's own RTF export can also write border colours.
            if (width > 0) o.Append("\\clbrdr").Append(side).Append("\\brdrs\\brdrw").Append(Math.Min(75, width));
        }

        private void Paragraph(List<Ch> chars, Fmt pf, bool inTable, string end)
        {
            o.Append("\\pard\\plain").Append(inTable ? "\\intbl" : "")
             .Append(pf.Align == HorizontalAlignment.Center ? "\\qc" : pf.Align == HorizontalAlignment.Right ? "\\qr" :
                     pf.Align == HorizontalAlignment.Justify ? "\\qj" : "\\ql");
            if (pf.LineSpacing > 0) o.Append("\\sl-").Append(pf.LineSpacing).Append("\\slmult0");
            Fmt run = null;
            foreach (var c in chars)
            {
                if (!c.F.SameChars(run))
                {
                    if (run != null) o.Append('}');
                    run = c.F;
                    if (!fonts.Contains(run.Font)) fonts.Add(run.Font);
                    // Only font, size, bold and baseline reach the RTF here, and the colour and
                    // colour table that TX Text Control's RTF export writes are left out.
                    o.Append("{\\f").Append(fonts.IndexOf(run.Font)).Append("\\fs").Append(run.Size / 10).Append(run.Bold ? "\\b" : "");
                    if (run.Baseline != 0) o.Append(run.Baseline > 0 ? "\\up" : "\\dn").Append(Math.Abs(run.Baseline) / 10);
                    o.Append(' ');
                }
                if (c.Obj is ApplicationField a)
                    o.Append("{\\field{\\*\\fldinst ").Append(Escape(a.TypeName + " " + string.Join(" ", a.Parameters)))
                     .Append("}{\\fldrslt ").Append(Escape(a.Text ?? "")).Append("}}");
                else if (c.Obj is PageNumberField n) o.Append("{\\field{\\*\\fldinst PAGE}{\\fldrslt ").Append(n.StartNumber).Append("}}");
                else if (c.Obj is Image img) Picture(img);
                else if (c.C == '\f') o.Append("\\page ");
                else if (c.C == '\t') o.Append("\\tab ");
                else if (c.C != '\r') o.Append(Escape(c.C.ToString()));
            }
            if (run != null) o.Append('}');
            o.Append(end);
        }

        private void Picture(Image img)
        {
            var p = img.Picture;
            byte[] png;
            using (var ms = new MemoryStream())
            {
                p.Save(ms, System.Drawing.Imaging.ImageFormat.Png);
                png = ms.ToArray();
            }
            int w = (int)(p.Width * 1440 / p.HorizontalResolution), h = (int)(p.Height * 1440 / p.VerticalResolution);
            o.Append("{\\pict\\pngblip\\picw").Append(p.Width).Append("\\pich").Append(p.Height)
             .Append("\\picwgoal").Append(w).Append("\\pichgoal").Append(h)
             .Append("\\picscalex").Append(img.HorizontalScaling).Append("\\picscaley").Append(img.VerticalScaling).Append('\n')
             .Append(BitConverter.ToString(png).Replace("-", "")).Append('}');
        }

        private static string Escape(string s)
        {
            var b = new StringBuilder();
            foreach (char c in s)
            {
                if (c == '\\' || c == '{' || c == '}') b.Append('\\').Append(c);
                else if (c > 127) b.Append("\\u").Append((short)c).Append('?');
                else b.Append(c);
            }
            return b.ToString();
        }
    }
}
