// Stand-in for TX Text Control, a commercial word-processing control that cannot be had here:
// reading a WordprocessingML (.docx) document. It takes what a plain template holds: paragraphs
// with their alignment, runs (text, tabs, breaks, bold, size, font), simple fields, the page
// size and margins and the default header and footer.
using System;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Xml;

namespace TXTextControl
{
    /// <summary>
    /// Reads a .docx file as a zip. The direct w:p children of word/document.xml go into the body
    /// story. The body's last w:sectPr then gives the page size and margins, with twips divided by
    /// 14.4 to get 1/100 inch, and its default header and footer references, whose targets are
    /// looked up in document.xml.rels and read the same way. Only direct run formatting is taken,
    /// not styles, unlike TX Text Control. A file without a body-level w:sectPr keeps the A4
    /// default and gets no header or footer.
    /// </summary>
    internal static class DocxReader
    {
        private const string W = "http://schemas.openxmlformats.org/wordprocessingml/2006/main";
        private const string R = "http://schemas.openxmlformats.org/officeDocument/2006/relationships";

        public static void Read(string path, LoadSettings settings, Story body, Section section, Action changed)
        {
            var ns = new XmlNamespaceManager(new NameTable());
            ns.AddNamespace("w", W);
            using (var zip = new ZipArchive(File.OpenRead(path)))
            {
                XmlDocument Part(string name)
                {
                    var doc = new XmlDocument { XmlResolver = null };
                    using (var s = zip.GetEntry(name).Open()) doc.Load(s);
                    return doc;
                }
                var document = Part("word/document.xml");
                Paragraphs(document.SelectSingleNode("//w:body", ns), body, settings, ns, changed);
                var sect = (XmlElement)document.SelectSingleNode("//w:body/w:sectPr", ns);
                if (sect == null) return;
                var size = (XmlElement)sect.SelectSingleNode("w:pgSz", ns);
                var mar = (XmlElement)sect.SelectSingleNode("w:pgMar", ns);
                // Twips in the file, 1/100 inch in the control.
                double Hundredths(XmlElement e, string name) => Twips(e, name) / 14.4;
                if (size != null) section.Format.PageSize = new System.Drawing.Size((int)Math.Round(Hundredths(size, "w")), (int)Math.Round(Hundredths(size, "h")));
                if (mar != null)
                    section.Format.PageMargins = new PageMargins(Hundredths(mar, "left"), Hundredths(mar, "right"), Hundredths(mar, "top"), Hundredths(mar, "bottom"));
                var rels = Part("word/_rels/document.xml.rels");
                // Only default headers and footers are read; first-page and even-page ones are
                // dropped, although TX Text Control loads them.
                foreach (XmlElement reference in sect.SelectNodes("w:headerReference[@w:type='default']|w:footerReference[@w:type='default']", ns))
                {
                    var type = reference.LocalName == "headerReference" ? HeaderFooterType.Header : HeaderFooterType.Footer;
                    var target = rels.DocumentElement.ChildNodes.OfType<XmlElement>()
                        .First(r => r.GetAttribute("Id") == reference.GetAttribute("id", R)).GetAttribute("Target");
                    section.HeadersAndFooters.Add(type);
                    var hf = section.HeadersAndFooters.GetItem(type);
                    if (mar != null) hf.Distance = Twips(mar, type == HeaderFooterType.Header ? "header" : "footer");
                    Paragraphs(Part("word/" + target).DocumentElement, hf.Story, settings, ns, changed);
                }
            }
        }

        private static int Twips(XmlElement e, string name) => int.TryParse(e.GetAttribute(name, W), out var v) ? v : 0;

        /// <summary>Appends the w:p children of a body, header or footer; paragraphs are parted by Lf.</summary>
        private static void Paragraphs(XmlNode container, Story story, LoadSettings settings, XmlNamespaceManager ns, Action changed)
        {
            bool first = true;
            foreach (XmlElement p in container.SelectNodes("w:p", ns))
            {
                if (!first) story.Insert("\n");
                first = false;
                var jc = (XmlElement)p.SelectSingleNode("w:pPr/w:jc", ns);
                var align = jc == null ? HorizontalAlignment.Left :
                    jc.GetAttribute("val", W) == "center" ? HorizontalAlignment.Center :
                    jc.GetAttribute("val", W) == "right" || jc.GetAttribute("val", W) == "end" ? HorizontalAlignment.Right :
                    jc.GetAttribute("val", W) == "both" ? HorizontalAlignment.Justify : HorizontalAlignment.Left;
                var paraFmt = story.Pending.With(f => f.Align = align);
                foreach (XmlElement child in p.ChildNodes.OfType<XmlElement>())
                {
                    if (child.LocalName == "r") Run(child, story, paraFmt, ns);
                    else if (child.LocalName == "fldSimple") Field(child, story, paraFmt, settings, ns, changed);
                }
                story.Pending = paraFmt;
            }
        }

        private static Fmt RunFormat(XmlElement run, Fmt paraFmt, XmlNamespaceManager ns)
        {
            var bold = (XmlElement)run.SelectSingleNode("w:rPr/w:b", ns);
            var size = (XmlElement)run.SelectSingleNode("w:rPr/w:sz", ns);
            var font = (XmlElement)run.SelectSingleNode("w:rPr/w:rFonts", ns);
            return paraFmt.With(f =>
            {
                f.Bold = bold != null && bold.GetAttribute("val", W) != "0" && bold.GetAttribute("val", W) != "false";
                if (size != null) f.Size = Twips(size, "val") * 10;
                if (font != null && font.GetAttribute("ascii", W) != "") f.Font = font.GetAttribute("ascii", W);
            });
        }

        private static void Run(XmlElement run, Story story, Fmt paraFmt, XmlNamespaceManager ns)
        {
            story.Pending = RunFormat(run, paraFmt, ns);
            foreach (XmlElement e in run.ChildNodes.OfType<XmlElement>())
            {
                if (e.LocalName == "t") story.Insert(e.InnerText);
                else if (e.LocalName == "tab") story.Insert("\t");
                else if (e.LocalName == "br") story.Insert(e.GetAttribute("type", W) == "page" ? "\f" : "\n");
            }
        }

        /// <summary>A simple field: a type named in the settings becomes an ApplicationField
        /// (TypeName, Parameters without switches, Text = its result), PAGE a page number, any
        /// other its result text.</summary>
        private static void Field(XmlElement field, Story story, Fmt paraFmt, LoadSettings settings, XmlNamespaceManager ns, Action changed)
        {
            var words = field.GetAttribute("instr", W).Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
            string type = words.Length > 0 ? words[0].ToUpperInvariant() : "";
            var runs = field.SelectNodes("w:r", ns).OfType<XmlElement>().ToList();
            string result = string.Concat(runs.Select(r => r.InnerText));
            story.Pending = runs.Count > 0 ? RunFormat(runs[0], paraFmt, ns) : paraFmt;
            if (settings?.ApplicationFieldTypeNames != null && settings.ApplicationFieldTypeNames.Contains(type))
            {
                var parameters = words.Skip(1).TakeWhile(w => !w.StartsWith("\\")).Select(w => w.Trim('"')).ToArray();
                story.Insert("\uFFFC", new ApplicationField(type, parameters, result, changed));
            }
            else if (type == "PAGE") story.Insert("\uFFFC", new PageNumberField(1, default(NumberFormat)));
            else story.Insert(result);
        }
    }
}
