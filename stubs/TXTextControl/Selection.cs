// Stand-in for TX Text Control, a commercial word-processing control that cannot be had here:
// the text store behind the control, a header or a footer, its selection (caret) and the
// paragraph format. Written from the calls in the program only.
//
// A text is one run of characters with absolute positions. A table takes one position where it
// starts and one at the end of each cell, so a selected cell is its text plus one, and text put
// in at the caret goes into whatever cell the caret is in. After inserting, the caret sits right
// behind the new text. Formatting with an empty selection applies to the text inserted next.
using System;
using System.Collections.Generic;
using System.Linq;

namespace TXTextControl
{
    /// <summary>One position of a text. Obj marks a table start (Table), a cell end
    /// (TableCell), an image or a field.</summary>
    internal sealed class Ch
    {
        public readonly char C;
        public Fmt F;
        public readonly object Obj;
        public Ch(char c, Fmt f, object obj = null) { C = c; F = f; Obj = obj; }
        public bool IsMarker => Obj is Table || Obj is TableCell;
        /// <summary>True where a paragraph ends: a line break, a table start or a cell end.</summary>
        public bool EndsParagraph => C == '\n' || IsMarker;
    }

    /// <summary>Character and paragraph format; sizes in twips. A change makes a copy.</summary>
    internal sealed class Fmt
    {
        public string Font = "Arial";
        public int Size = 200, Baseline, LineSpacing;
        public bool Bold;
        public HorizontalAlignment Align;
        public Fmt With(Action<Fmt> change) { var f = (Fmt)MemberwiseClone(); change(f); return f; }
        public bool SameChars(Fmt o) => o != null && Font == o.Font && Size == o.Size && Bold == o.Bold && Baseline == o.Baseline;
    }

    internal sealed class Story
    {
        public readonly List<Ch> Chars = new List<Ch>();
        public readonly List<KeyValuePair<int, Table>> TableList = new List<KeyValuePair<int, Table>>();
        public int SelStart, SelLength;
        public Fmt Pending = new Fmt();
        public readonly Action Changed;
        public readonly Selection Selection;
        public readonly TableCollection Tables;
        public readonly ImageCollection Images;

        public Story(Action changed)
        {
            Changed = changed;
            Selection = new Selection(this);
            Tables = new TableCollection(this);
            Images = new ImageCollection(this);
        }

        public int Count => Chars.Count;

        public void Clear()
        {
            Chars.Clear();
            TableList.Clear();
            SelStart = SelLength = 0;
            Pending = new Fmt();
        }

        /// <summary>Moves the selection; text typed next takes the format in front of the caret.</summary>
        public void Select(int start, int length)
        {
            SelStart = Math.Max(0, Math.Min(start, Count));
            SelLength = Math.Max(0, Math.Min(length, Count - SelStart));
            int p = SelStart;
            if (p > 0 && (p == Count || !Chars[p - 1].IsMarker)) Pending = Chars[p - 1].F;
            else if (p < Count) Pending = Chars[p].F;
        }

        /// <summary>Replaces the selected text (tables stay) and leaves the caret behind the new text.</summary>
        public void Insert(string text, object obj = null)
        {
            for (int i = SelStart + SelLength - 1; i >= SelStart; i--)
                if (!Chars[i].IsMarker) Chars.RemoveAt(i);
            var f = Pending;
            Chars.InsertRange(SelStart, text.Select(c => new Ch(c, f, obj)));
            SelStart += text.Length;
            SelLength = 0;
            Changed();
        }

        public void Format(Action<Fmt> change)
        {
            Pending = Pending.With(change);
            for (int i = SelStart; i < SelStart + SelLength; i++) Chars[i].F = Chars[i].F.With(change);
            Changed();
        }

        /// <summary>Formats every paragraph that the selection touches, or the caret's paragraph.</summary>
        public void FormatParagraphs(Action<Fmt> change)
        {
            int a = SelStart;
            while (a > 0 && !Chars[a - 1].EndsParagraph) a--;
            int e = SelLength > 0 ? SelStart + SelLength - 1 : SelStart;
            while (e < Count && !Chars[e].EndsParagraph) e++;
            for (int i = a; i <= e && i < Count; i++) Chars[i].F = Chars[i].F.With(change);
            Pending = Pending.With(change);
            Changed();
        }
    }

    public class Selection
    {
        private readonly Story story;
        internal Selection(Story story) { this.story = story; }

        /// <summary>Inserts at the caret, replacing the selection. Chr(12) is a page break, Lf a
        /// paragraph break.</summary>
        public string Text { set { story.Insert(value ?? ""); } }
        public int Start => story.SelStart;
        public int Length => story.SelLength;
        public bool Bold { set { story.Format(f => f.Bold = value); } }
        /// <summary>Twips.</summary>
        public int FontSize
        {
            get { return story.SelLength > 0 ? story.Chars[story.SelStart].F.Size : story.Pending.Size; }
            set { story.Format(f => f.Size = value); }
        }
        public string FontName { set { story.Format(f => f.Font = value); } }
        /// <summary>Twips; negative lowers the text.</summary>
        public int Baseline { set { story.Format(f => f.Baseline = value); } }
        /// <summary>Setting applies the whole format; the format got here changes the paragraphs
        /// when its properties are set.</summary>
        public ParagraphFormat ParagraphFormat
        {
            get
            {
                var f = story.SelLength > 0 ? story.Chars[story.SelStart].F : story.Pending;
                return new ParagraphFormat { spacing = f.LineSpacing, alignment = f.Align, live = story };
            }
            set { story.FormatParagraphs(f => { f.LineSpacing = value.AbsoluteLineSpacing; f.Align = value.Alignment; }); }
        }
    }

    public class ParagraphFormat
    {
        internal int spacing;
        internal HorizontalAlignment alignment;
        internal Story live;

        /// <summary>Exact line height in twips; 0 is single spacing.</summary>
        public int AbsoluteLineSpacing
        {
            get { return spacing; }
            set { spacing = value; live?.FormatParagraphs(f => f.LineSpacing = value); }
        }
        public HorizontalAlignment Alignment
        {
            get { return alignment; }
            set { alignment = value; live?.FormatParagraphs(f => f.Align = value); }
        }
    }
}
