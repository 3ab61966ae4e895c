// Stand-in for TX Text Control, a commercial word-processing control that cannot be had here:
// the page format (sections), headers and footers with their fields, images and the load
// settings. Page sizes and margins are in 1/100 inch, distances in twips. Written from the calls
// in the program only.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;

namespace TXTextControl
{
    public class PageMargins
    {
        public PageMargins(double left, double right, double top, double bottom)
        {
            Left = left;
            Right = right;
            Top = top;
            Bottom = bottom;
        }
        public double Left { get; set; }
        public double Right { get; set; }
        public double Top { get; set; }
        public double Bottom { get; set; }
    }

    public class SectionFormat
    {
        /// <summary>A4 with 1 inch margins until set or loaded.</summary>
        public Size PageSize { get; set; } = new Size(827, 1169);
        public PageMargins PageMargins { get; set; } = new PageMargins(100, 100, 100, 100);
    }

    /// <summary>The stand-in keeps one section: the page format and headers of the whole document.</summary>
    public class Section
    {
        internal Section(Action changed) { HeadersAndFooters = new HeaderFooterCollection(changed); }
        public SectionFormat Format { get; } = new SectionFormat();
        public HeaderFooterCollection HeadersAndFooters { get; }
    }

    public class SectionCollection : IEnumerable<Section>
    {
        internal readonly List<Section> List = new List<Section>();
        public int Count => List.Count;
        /// <summary>Counts from 1.</summary>
        public Section this[int index] => List[index - 1];
        public IEnumerator<Section> GetEnumerator() => List.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class HeaderFooter
    {
        internal readonly Story Story;
        internal readonly HeaderFooterType Type;
        internal HeaderFooter(HeaderFooterType type, Action changed)
        {
            Type = type;
            Story = new Story(changed);
            PageNumberFields = new PageNumberFieldCollection(Story);
        }
        /// <summary>Twips from the page edge.</summary>
        public int Distance { get; set; } = 567;
        public IEnumerable<ApplicationField> ApplicationFields => Story.Chars.Select(c => c.Obj).OfType<ApplicationField>().ToList();
        public TableCollection Tables => Story.Tables;
        public Selection Selection => Story.Selection;
        public PageNumberFieldCollection PageNumberFields { get; }
        public ImageCollection Images => Story.Images;
    }

    public class HeaderFooterCollection : IEnumerable<HeaderFooter>
    {
        private readonly List<HeaderFooter> list = new List<HeaderFooter>();
        private readonly Action changed;
        internal HeaderFooterCollection(Action changed) { this.changed = changed; }
        public void Add(HeaderFooterType type)
        {
            if (GetItem(type) == null) list.Add(new HeaderFooter(type, changed));
            changed();
        }
        public HeaderFooter GetItem(HeaderFooterType type) => list.Find(h => h.Type == type);
        public IEnumerator<HeaderFooter> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    /// <summary>A field read from a loaded document (e.g. MERGEFIELD name); it shows its Text.</summary>
    public class ApplicationField
    {
        private readonly Action changed;
        private string text;
        internal ApplicationField(string typeName, string[] parameters, string text, Action changed)
        {
            TypeName = typeName;
            Parameters = parameters;
            this.text = text;
            this.changed = changed;
        }
        public string TypeName { get; }
        public string[] Parameters { get; }
        public string Text
        {
            get { return text; }
            set { text = value; changed(); }
        }
    }

    /// <summary>Shows the page number, counted from the start number, in Arabic digits.</summary>
    public class PageNumberField
    {
        internal readonly int StartNumber;
        public PageNumberField(int startNumber, NumberFormat numberFormat) { StartNumber = startNumber; }
        public bool Editable { get; set; }
    }

    public class PageNumberFieldCollection
    {
        private readonly Story story;
        internal PageNumberFieldCollection(Story story) { this.story = story; }
        /// <summary>Inserts the field at the caret.</summary>
        public void Add(PageNumberField field) => story.Insert("\uFFFC", field);
    }

    public class Image
    {
        internal System.Drawing.Image Picture;
        public string FileName { get; set; }
        /// <summary>Percent.</summary>
        public int HorizontalScaling { get; set; } = 100;
        public int VerticalScaling { get; set; } = 100;
        public ImageSaveMode SaveMode { get; set; }
    }

    public class ImageCollection
    {
        private readonly Story story;
        internal ImageCollection(Story story) { this.story = story; }

        /// <summary>Reads the image file and puts it in the text at textPosition (-1: the caret),
        /// as one character in the line; alignment and mode are not used.</summary>
        public void Add(Image image, HorizontalAlignment alignment, int textPosition, ImageInsertionMode insertionMode)
        {
            image.Picture = System.Drawing.Image.FromStream(new MemoryStream(File.ReadAllBytes(image.FileName)));
            if (textPosition >= 0) story.Select(textPosition, 0);
            story.Insert("\uFFFC", image);
        }
    }

    public class LoadSettings
    {
        public ApplicationFieldFormat ApplicationFieldFormat { get; set; }
        /// <summary>Fields of these types become ApplicationFields; others load as their text.</summary>
        public string[] ApplicationFieldTypeNames { get; set; }
    }
}
