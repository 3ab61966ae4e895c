// Stand-in for TX Text Control, a commercial word-processing control that cannot be had here:
// the control itself. It holds the text, tables, images, headers and footers that the program
// puts in and shows them as pages (a plain rendering; it has no editing). Load reads a
// WordprocessingML (.docx) document; Save writes RTF, writes MSWord (.doc) as RTF too (no served
// package writes the binary Word format) and AdobePDF as the laid-out pages drawn as pictures through
// PDFsharp; Print prints the pages through a PrintDocument. Written from the calls in the program only.
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.Drawing.Printing;
using System.IO;
using System.Windows.Forms;
using PdfSharp.Drawing;
using PdfSharp.Pdf;

namespace TXTextControl
{
    public class TextControl : ScrollableControl
    {
        private readonly Story body;
        private int zoom = 100, version;
        private PageLayout layout;
        private string layoutKey;

        public TextControl()
        {
            body = new Story(Changed);
            Sections.List.Add(new Section(Changed));
            AutoScroll = true;
            DoubleBuffered = true;
            ResizeRedraw = true;
            BackColor = Color.DarkGray;
        }

        private void Changed()
        {
            version++;
            Invalidate();
        }

        public EditMode EditMode { get; set; }
        public ViewMode ViewMode { get; set; }
        public SectionCollection Sections { get; } = new SectionCollection();
        public PageMargins PageMargins => Sections[1].Format.PageMargins;
        /// <summary>1/100 inch.</summary>
        public Size PageSize
        {
            get { return Sections[1].Format.PageSize; }
            set { Sections[1].Format.PageSize = value; Changed(); }
        }
        public TableCollection Tables => body.Tables;
        public Selection Selection => body.Selection;
        public ImageCollection Images => body.Images;
        public HeaderFooterCollection HeadersAndFooters => Sections[1].HeadersAndFooters;
        /// <summary>Percent.</summary>
        public int ZoomFactor
        {
            get { return zoom; }
            set { zoom = value; Invalidate(); }
        }

        public void SelectAll() => body.Select(0, body.Count);
        /// <summary>Sets the caret (length 0) or a selection by absolute position.</summary>
        public void Select(int start, int length) => body.Select(start, length);

        /// <summary>Replaces the document with a .docx file: its paragraphs, page format, header
        /// and footer; fields named in the settings become ApplicationFields.</summary>
        public void Load(string path, StreamType type, LoadSettings settings)
        {
            if (type != StreamType.WordprocessingML)
                throw new NotSupportedException("The TX Text Control stand-in loads WordprocessingML (.docx) only.");
            var section = new Section(Changed);
            body.Clear();
            DocxReader.Read(path, settings, body, section, Changed);
            Sections.List.Clear();
            Sections.List.Add(section);
            body.Select(0, 0);
            Changed();
        }

        public void Save(string path, StreamType type)
        {
            if (type == StreamType.AdobePDF)
                SavePdf(path, new PageLayout(body, Sections[1], false));
            else if (type == StreamType.RichTextFormat || type == StreamType.MSWord)
                RtfWriter.Write(path, body, Sections[1]);
            else
                throw new NotSupportedException("The TX Text Control stand-in cannot write " + type + ".");
        }

        private static void SavePdf(string path, PageLayout pages)
        {
            using (var pdf = new PdfDocument())
            {
                for (int i = 0; i < pages.Count; i++)
                {
                    var page = pdf.AddPage();
                    page.Width = XUnit.FromPoint(pages.PageW * 0.75);
                    page.Height = XUnit.FromPoint(pages.PageH * 0.75);
                    using (var bmp = pages.Render(i))
                    using (var png = new MemoryStream())
                    {
                        bmp.Save(png, ImageFormat.Png);
                        png.Position = 0;
                        using (var g = XGraphics.FromPdfPage(page))
                        using (var image = XImage.FromStream(png))
                            g.DrawImage(image, 0, 0, page.Width.Point, page.Height.Point);
                    }
                }
                pdf.Save(path);
            }
        }

        public void Print(string docName)
        {
            var pages = new PageLayout(body, Sections[1], false);
            int next = 0;
            using (var doc = new PrintDocument { DocumentName = docName })
            {
                doc.PrintPage += (s, e) =>
                {
                    pages.Print(e.Graphics, next);
                    e.HasMorePages = ++next < pages.Count;
                };
                doc.Print();
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var f = Sections[1].Format;
            string key = version + "|" + f.PageSize + "|" + f.PageMargins.Left + "|" + f.PageMargins.Right + "|" +
                         f.PageMargins.Top + "|" + f.PageMargins.Bottom + "|" + body.Tables.ShowGridLines;
            if (layout == null || key != layoutKey)
            {
                layout = new PageLayout(body, Sections[1], body.Tables.ShowGridLines);
                layoutKey = key;
            }
            const float gap = 16;
            float s = zoom / 100f;
            var size = new Size((int)((layout.PageW + 2 * gap) * s), (int)(((layout.PageH + gap) * layout.Count + gap) * s));
            if (AutoScrollMinSize != size) AutoScrollMinSize = size;
            var g = e.Graphics;
            g.TranslateTransform(AutoScrollPosition.X, AutoScrollPosition.Y);
            g.ScaleTransform(s, s);
            float x = Math.Max(gap, (ClientSize.Width / s - layout.PageW) / 2);
            for (int i = 0; i < layout.Count; i++)
            {
                var state = g.Save();
                g.TranslateTransform(x, gap + i * (layout.PageH + gap));
                layout.Draw(g, i);
                g.Restore(state);
            }
        }
    }
}
