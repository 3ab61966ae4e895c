// Stand-in for TX Text Control, a commercial word-processing control that cannot be had here:
// the page layout behind its screen view and printout. A plain flow of lines, tables and images
// onto pages, with the header and footer on every page. Units are pixels at 96 dpi.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Linq;
using System.Text;

namespace TXTextControl
{
    /// <summary>
    /// Lays out the body story onto pages at 96 dpi, recording a list of draw actions for each
    /// page. It then makes one pass over the finished pages, placing the header down from its
    /// distance and the footer up from the page bottom. The footer is first laid out into a
    /// throwaway list only to learn its height. Page number fields read pageNo, so they show the
    /// right number because headers and footers are laid out in that second pass. Draw replays a
    /// page's actions, and Render and Print draw it at twice the scale.
    /// </summary>
    internal sealed class PageLayout
    {
        private const float Twip = 1 / 15f, Pad = 57 / 15f, Hundredth = 0.96f;
        private static readonly Graphics Measure = Graphics.FromImage(new Bitmap(1, 1));
        private static readonly StringFormat Typographic = new StringFormat(StringFormat.GenericTypographic)
        {
            FormatFlags = StringFormatFlags.MeasureTrailingSpaces | StringFormatFlags.NoWrap
        };
        private static readonly Dictionary<string, Font> Fonts = new Dictionary<string, Font>();

        private sealed class Piece
        {
            public string Text;
            public Font Font;
            public System.Drawing.Image Picture;
            public float W, H, Asc, Shift, X;
        }

        private sealed class Line
        {
            public readonly List<Piece> Pieces = new List<Piece>();
            public float W, Asc, Desc, H;
            public HorizontalAlignment Align;
        }

        private readonly List<List<Action<Graphics>>> pages = new List<List<Action<Graphics>>>();
        private List<Action<Graphics>> target;
        private readonly bool grid;
        private readonly float left, top, width, bottom;
        private int pageNo;
        public readonly float PageW, PageH;

        public PageLayout(Story body, Section section, bool gridLines)
        {
            var f = section.Format;
            PageW = f.PageSize.Width * Hundredth;
            PageH = f.PageSize.Height * Hundredth;
            left = (float)f.PageMargins.Left * Hundredth;
            top = (float)f.PageMargins.Top * Hundredth;
            width = PageW - left - (float)f.PageMargins.Right * Hundredth;
            bottom = PageH - (float)f.PageMargins.Bottom * Hundredth;
            grid = gridLines;
            NewPage();
            Flow(body, top, true);
            var header = section.HeadersAndFooters.GetItem(HeaderFooterType.Header);
            var footer = section.HeadersAndFooters.GetItem(HeaderFooterType.Footer);
            for (pageNo = 1; pageNo <= pages.Count; pageNo++)
            {
                target = pages[pageNo - 1];
                if (header != null) Flow(header.Story, header.Distance * Twip, false);
                if (footer == null) continue;
                target = new List<Action<Graphics>>();
                float height = Flow(footer.Story, 0, false);
                target = pages[pageNo - 1];
                Flow(footer.Story, PageH - footer.Distance * Twip - height, false);
            }
        }

        public int Count => pages.Count;

        public void Draw(Graphics g, int page)
        {
            g.FillRectangle(Brushes.White, 0, 0, PageW, PageH);
            foreach (var op in pages[page]) op(g);
        }

        /// <summary>Draws the page at 192 dpi and hands it to a printer graphics in 1/100 inch.</summary>
        public void Print(Graphics g, int page)
        {
            using (var bmp = Render(page))
                g.DrawImage(bmp, 0, 0, PageW / Hundredth, PageH / Hundredth);
        }

        /// <summary>The page as a picture at 192 dpi.</summary>
        public Bitmap Render(int page)
        {
            var bmp = new Bitmap((int)(PageW * 2), (int)(PageH * 2));
            using (var b = Graphics.FromImage(bmp))
            {
                b.ScaleTransform(2, 2);
                Draw(b, page);
            }
            return bmp;
        }

        private void NewPage()
        {
            target = new List<Action<Graphics>>();
            pages.Add(target);
            pageNo = pages.Count;
        }

        /// <summary>Lays out a text from y down; the body goes on to new pages. Returns the y below it.</summary>
        private float Flow(Story story, float y, bool paginate)
        {
            var para = new List<Ch>();
            for (int i = 0; i < story.Count; i++)
            {
                var c = story.Chars[i];
                if (c.Obj is Table t)
                {
                    if (para.Count > 0) y = Paragraph(Lines(para, para[para.Count - 1].F, width), y, paginate);
                    para.Clear();
                    y = TableOut(t, y, paginate);
                    i = story.Chars.IndexOf(t.CellList.Last().End);
                }
                else if (c.C == '\n' || c.C == '\f')
                {
                    y = Paragraph(Lines(para, c.F, width), y, paginate);
                    para.Clear();
                    if (c.C == '\f' && paginate)
                    {
                        NewPage();
                        y = top;
                    }
                }
                else para.Add(c);
            }
            if (para.Count > 0) y = Paragraph(Lines(para, para[para.Count - 1].F, width), y, paginate);
            return y;
        }

        private float Paragraph(List<Line> lines, float y, bool paginate)
        {
            foreach (var line in lines)
            {
                if (paginate && y + line.H > bottom && y > top)
                {
                    NewPage();
                    y = top;
                }
                Emit(line, left, y, width);
                y += line.H;
            }
            return y;
        }

        private float TableOut(Table t, float y, bool paginate)
        {
            float fixedWidth = t.ColumnList.Where(c => c.Width > 0).Sum(c => c.Width * Twip);
            int auto = t.ColumnList.Count(c => c.Width <= 0);
            float autoWidth = auto > 0 ? Math.Max(10, (width - fixedWidth) / auto) : 0;
            var colW = t.ColumnList.Select(c => c.Width > 0 ? c.Width * Twip : autoWidth).ToArray();
            foreach (var row in t.RowList)
            {
                var cells = t.CellList.Where(c => c.Row == row.Index).ToList();
                var content = cells.Select(c => CellLines(c, colW[c.Column - 1] - 2 * Pad)).ToList();
                float h = Math.Max(row.MinimumHeight * Twip, content.Max(ls => ls.Sum(l => l.H)) + row.CellFormat.BottomTextDistance * Twip);
                if (paginate && y + h > bottom && y > top)
                {
                    NewPage();
                    y = top;
                }
                float x = left;
                for (int i = 0; i < cells.Count; i++)
                {
                    var cf = cells[i].CellFormat;
                    float w = colW[cells[i].Column - 1], used = content[i].Sum(l => l.H);
                    float cy = y + (cf.VerticalAlignment == VerticalAlignment.Center ? (h - used) / 2 :
                                    cf.VerticalAlignment == VerticalAlignment.Bottom ? h - used : 0);
                    foreach (var l in content[i])
                    {
                        Emit(l, x + Pad, cy, w - 2 * Pad);
                        cy += l.H;
                    }
                    Borders(x, y, w, h, cf);
                    x += w;
                }
                y += h;
            }
            return y;
        }

        private List<Line> CellLines(TableCell cell, float w)
        {
            var lines = new List<Line>();
            var para = new List<Ch>();
            foreach (var c in cell.Content)
            {
                if (c.C != '\n') para.Add(c);
                else
                {
                    lines.AddRange(Lines(para, c.F, w));
                    para.Clear();
                }
            }
            lines.AddRange(Lines(para, cell.End.F, w));
            return lines;
        }

        private void Borders(float x, float y, float w, float h, TableCellFormat f)
        {
            if (grid)
                target.Add(g => { using (var pen = new Pen(Color.LightGray) { DashStyle = DashStyle.Dot }) g.DrawRectangle(pen, x, y, w, h); });
            Edge(f.TopBorderWidth, x, y, x + w, y);
            Edge(f.BottomBorderWidth, x, y + h, x + w, y + h);
            Edge(f.LeftBorderWidth, x, y, x, y + h);
            Edge(f.RightBorderWidth, x + w, y, x + w, y + h);
        }

        private void Edge(int twips, float x1, float y1, float x2, float y2)
        {
            if (twips > 0)
                target.Add(g => { using (var pen = new Pen(Color.Black, Math.Max(1, twips * Twip))) g.DrawLine(pen, x1, y1, x2, y2); });
        }

        /// <summary>Breaks a paragraph into lines at word ends; pf gives its alignment and spacing.</summary>
        private List<Line> Lines(List<Ch> chars, Fmt pf, float maxWidth)
        {
            var lines = new List<Line> { new Line() };
            foreach (var p in Pieces(chars))
            {
                var line = lines[lines.Count - 1];
                if (line.Pieces.Count > 0 && line.W + p.W > maxWidth && (p.Text == null || p.Text.Trim().Length > 0))
                {
                    line = new Line();
                    lines.Add(line);
                }
                p.X = line.W;
                line.W += p.W;
                line.Pieces.Add(p);
                line.Asc = Math.Max(line.Asc, p.Asc + p.Shift);
                line.Desc = Math.Max(line.Desc, p.H - p.Asc - p.Shift);
            }
            foreach (var line in lines)
            {
                if (line.Pieces.Count == 0)
                {
                    var empty = TextPiece(" ", pf);
                    line.Asc = empty.Asc;
                    line.Desc = empty.H - empty.Asc;
                }
                // An exact spacing sets the height of text lines; a line with a picture grows to it.
                float picture = line.Pieces.Where(p => p.Picture != null).Select(p => p.H).DefaultIfEmpty(0).Max();
                line.H = pf.LineSpacing > 0 ? Math.Max(pf.LineSpacing * Twip, picture) : line.Asc + line.Desc;
                line.Align = pf.Align;
            }
            return lines;
        }

        private IEnumerable<Piece> Pieces(List<Ch> chars)
        {
            var text = new StringBuilder();
            Fmt f = null;
            foreach (var c in chars)
            {
                string s = c.Obj is ApplicationField a ? a.Text ?? "" :
                           c.Obj is PageNumberField n ? (n.StartNumber - 1 + pageNo).ToString() :
                           c.Obj != null ? null : c.C == '\t' ? "    " : c.C == '\r' ? "" : c.C.ToString();
                bool wordStart = s != null && s.Length > 0 && s[0] != ' ' && text.Length > 0 && text[text.Length - 1] == ' ';
                if (text.Length > 0 && (s == null || wordStart || !c.F.SameChars(f)))
                {
                    yield return TextPiece(text.ToString(), f);
                    text.Clear();
                }
                if (s != null)
                {
                    f = c.F;
                    text.Append(s);
                }
                else if (c.Obj is Image img) yield return PicturePiece(img);
            }
            if (text.Length > 0) yield return TextPiece(text.ToString(), f);
        }

        private static Piece TextPiece(string text, Fmt f)
        {
            string key = f.Font + "|" + f.Size + "|" + f.Bold;
            if (!Fonts.TryGetValue(key, out var font))
                Fonts[key] = font = new Font(f.Font, Math.Max(0.1f, f.Size * Twip), f.Bold ? FontStyle.Bold : FontStyle.Regular, GraphicsUnit.Pixel);
            float h = font.GetHeight();
            float asc = h * font.FontFamily.GetCellAscent(font.Style) / font.FontFamily.GetLineSpacing(font.Style);
            float w = text.Length == 0 ? 0 : Measure.MeasureString(text, font, PointF.Empty, Typographic).Width;
            return new Piece { Text = text, Font = font, W = w, H = h, Asc = asc, Shift = f.Baseline * Twip };
        }

        private static Piece PicturePiece(Image img)
        {
            var p = img.Picture;
            float w = p.Width * 96f / p.HorizontalResolution * img.HorizontalScaling / 100f;
            float h = p.Height * 96f / p.VerticalResolution * img.VerticalScaling / 100f;
            return new Piece { Picture = p, W = w, H = h, Asc = h };
        }

        private void Emit(Line line, float x, float y, float w)
        {
            // Justify falls through to the left-aligned case, so justified lines are not
            // stretched, unlike TX Text Control.
            float dx = line.Align == HorizontalAlignment.Center ? (w - line.W) / 2 : line.Align == HorizontalAlignment.Right ? w - line.W : 0;
            float baseline = y + (line.Asc + line.Desc > 0 ? line.H * line.Asc / (line.Asc + line.Desc) : 0);
            foreach (var p in line.Pieces)
            {
                float px = x + dx + p.X, py = baseline - p.Shift - p.Asc;
                if (p.Picture != null) target.Add(g => g.DrawImage(p.Picture, px, py, p.W, p.H));
                else target.Add(g => g.DrawString(p.Text, p.Font, Brushes.Black, px, py, Typographic));
            }
        }
    }
}
