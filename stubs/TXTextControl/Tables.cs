// Stand-in for TX Text Control, a commercial word-processing control that cannot be had here:
// tables, their rows, columns and cells. Rows and columns count from 1. Sizes are in twips.
// Written from the calls in the program only.
using System.Collections;
using System.Collections.Generic;
using System.Linq;

namespace TXTextControl
{
    public class TableCollection
    {
        private readonly Story story;
        internal TableCollection(Story story) { this.story = story; }

        internal bool ShowGridLines;
        /// <summary>Shows the cell edges on screen (not in print or file).</summary>
        public bool GridLines { set { ShowGridLines = value; story.Changed(); } }

        /// <summary>Inserts an empty table at the caret; the caret goes behind it.</summary>
        public void Add(int rows, int columns, int id)
        {
            // This Add returns nothing and checks neither the caret's place nor the counts, unlike
            // TX Text Control, whose Add returns a bool telling whether the table could be
            // inserted.
            var table = new Table(story, rows, columns);
            var marks = new List<Ch> { table.Start };
            marks.AddRange(table.CellList.Select(c => c.End));
            story.Chars.InsertRange(story.SelStart, marks);
            story.Select(story.SelStart + marks.Count, 0);
            story.TableList.Add(new KeyValuePair<int, Table>(id, table));
            story.Changed();
        }

        /// <summary>The table added last under this id, or Nothing.</summary>
        public Table GetItem(int id) => story.TableList.LastOrDefault(t => t.Key == id).Value;
    }

    public class Table
    {
        internal readonly Story Story;
        internal readonly Ch Start;
        internal readonly List<TableCell> CellList = new List<TableCell>();
        internal readonly List<TableRow> RowList = new List<TableRow>();
        internal readonly List<TableColumn> ColumnList = new List<TableColumn>();

        internal Table(Story story, int rows, int columns)
        {
            Story = story;
            Start = new Ch('\a', story.Pending, this);
            for (int r = 1; r <= rows; r++) RowList.Add(new TableRow(this, r));
            for (int c = 1; c <= columns; c++) ColumnList.Add(new TableColumn());
            for (int r = 1; r <= rows; r++)
                for (int c = 1; c <= columns; c++) CellList.Add(new TableCell(this, r, c, CellList.Count));
            Cells = new TableCellCollection(this);
            Rows = new TableRowCollection(this);
            Columns = new TableColumnCollection(this);
        }

        public TableCellCollection Cells { get; }
        public TableRowCollection Rows { get; }
        public TableColumnCollection Columns { get; }

        public void Select() => SelectCells(CellList.First(), CellList.Last());

        internal void SelectCells(TableCell first, TableCell last)
        {
            int s = first.StartIndex;
            Story.Select(s, Story.Chars.IndexOf(last.End) - s + 1);
        }
    }

    public class TableCell
    {
        internal readonly Table Table;
        internal readonly Ch End;
        private readonly int index;

        internal TableCell(Table table, int row, int column, int index)
        {
            Table = table;
            Row = row;
            Column = column;
            this.index = index;
            End = new Ch('\a', table.Story.Pending, this);
        }

        public int Row { get; }
        public int Column { get; }
        public TableCellFormat CellFormat { get; } = new TableCellFormat();

        internal int StartIndex => Table.Story.Chars.IndexOf(index == 0 ? Table.Start : Table.CellList[index - 1].End) + 1;
        internal List<Ch> Content => Table.Story.Chars.GetRange(StartIndex, Table.Story.Chars.IndexOf(End) - StartIndex);

        /// <summary>Replaces the cell's text; the new text takes the format of the cell's start.</summary>
        public string Text
        {
            set
            {
                var story = Table.Story;
                int s = StartIndex, n = story.Chars.IndexOf(End) - s;
                var f = story.Chars[s].F;
                story.Chars.RemoveRange(s, n);
                story.Chars.InsertRange(s, (value ?? "").Select(c => new Ch(c, f)));
                if (story.SelStart >= s + n) story.SelStart += (value ?? "").Length - n;
                else if (story.SelStart > s) story.SelStart = s;
                story.Changed();
            }
        }

        /// <summary>Selects the cell's text and its end position.</summary>
        public void Select() => Table.SelectCells(this, this);
    }

    /// <summary>
    /// Only border widths, vertical alignment and the bottom text distance are kept here; TX Text
    /// Control's TableCellFormat also has border colours, a background colour and top, left and
    /// right text distances.
    /// </summary>
    public class TableCellFormat
    {
        public int TopBorderWidth { get; set; }
        public int BottomBorderWidth { get; set; }
        public int LeftBorderWidth { get; set; }
        public int RightBorderWidth { get; set; }
        public VerticalAlignment VerticalAlignment { get; set; }
        public int BottomTextDistance { get; set; }
    }

    public class TableCellCollection : IEnumerable<TableCell>
    {
        private readonly Table table;
        internal TableCellCollection(Table table) { this.table = table; }
        public TableCell GetItem(int row, int column) => table.CellList.FirstOrDefault(c => c.Row == row && c.Column == column);
        public IEnumerator<TableCell> GetEnumerator() => table.CellList.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class TableRow
    {
        private readonly Table table;
        internal readonly int Index;
        internal TableRow(Table table, int index) { this.table = table; Index = index; }
        public int MinimumHeight { get; set; }
        /// <summary>The row's cell format; its BottomTextDistance is the space under the cell text.</summary>
        public TableCellFormat CellFormat { get; } = new TableCellFormat();
        public void Select()
        {
            var cells = table.CellList.Where(c => c.Row == Index).ToList();
            table.SelectCells(cells.First(), cells.Last());
        }
    }

    public class TableRowCollection
    {
        private readonly Table table;
        internal TableRowCollection(Table table) { this.table = table; }
        public TableRow GetItem(int row) => table.RowList[row - 1];
    }

    public class TableColumn
    {
        /// <summary>Twips; 0 shares out the width left over.</summary>
        public int Width { get; set; }
    }

    public class TableColumnCollection
    {
        private readonly Table table;
        internal TableColumnCollection(Table table) { this.table = table; }
        public TableColumn GetItem(int column) => table.ColumnList[column - 1];
        public int Count => table.ColumnList.Count;
    }
}
