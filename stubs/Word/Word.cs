// Stand-in for Microsoft Word's interop library (Microsoft.Office.Interop.Word), which no package registry
// serves and whose host program does not run here. It is a plain stand-in for the Word host program, not the
// product: it holds only the types and members the program calls. A document keeps the text it is handed in
// order (paragraphs, table cells, pictures by file name, fields, equations) with the formatting set on it;
// making the application visible, as Word would show its documents, writes their text to standard output.
// Enum values are the stand-in's own, except WdColor's, which the program computes from RGB values.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;

namespace Microsoft.Office.Interop.Word
{
    public class Application
    {
        /// <summary>Every application created, oldest first, so what each was handed stays readable after the
        /// program lets go of it.</summary>
        public static readonly List<Application> Started = new List<Application>();
        bool visible;

        public Application() { Started.Add(this); }

        public Documents Documents { get; } = new Documents();

        public bool Visible
        {
            get { return visible; }
            set { visible = value; if (value) foreach (Document d in Documents) Console.Out.Write(d.Text); }
        }
    }

    public class Documents : IEnumerable<Document>
    {
        readonly List<Document> list = new List<Document>();

        public Document Add() { var d = new Document(); list.Add(d); return d; }
        public IEnumerator<Document> GetEnumerator() { return list.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return list.GetEnumerator(); }
    }

    public class Document
    {
        internal readonly Story Body = new Story();

        public PageSetup PageSetup { get; } = new PageSetup();
        public Sections Sections { get; } = new Sections();
        public InlineShapes InlineShapes { get; } = new InlineShapes();
        public Paragraphs Paragraphs => new Paragraphs(Body);
        public Range Content => Body.Whole;
        public Range Range(int Start, int End) { return new Range(Body, Start, End); }

        /// <summary>The document as text, in order: each section's headers, the body, then the footers. One
        /// line a paragraph or table row (cells split by tabs); a picture shows as [picture: file name], a field
        /// as its code in braces.</summary>
        public string Text => string.Concat(Sections.All.Select(s => s.Headers.Text)) + Body.Text
            + string.Concat(Sections.All.Select(s => s.Footers.Text));
    }

    public class PageSetup
    {
        public WdPaperSize PaperSize { get; set; }
    }

    public class Sections
    {
        internal readonly List<Section> All = new List<Section> { new Section() };

        /// <summary>1-based, as in Word; an index with no section throws.</summary>
        public Section this[int Index] => All[Index - 1];
    }

    public class Section
    {
        public HeadersFooters Headers { get; } = new HeadersFooters();
        public HeadersFooters Footers { get; } = new HeadersFooters();
    }

    public class HeadersFooters
    {
        readonly SortedDictionary<WdHeaderFooterIndex, HeaderFooter> made = new SortedDictionary<WdHeaderFooterIndex, HeaderFooter>();

        public HeaderFooter this[WdHeaderFooterIndex Index]
        {
            get
            {
                if (!made.ContainsKey(Index)) made[Index] = new HeaderFooter();
                return made[Index];
            }
        }

        internal string Text => string.Concat(made.Values.Select(h => h.Story.Text));
    }

    public class HeaderFooter
    {
        internal readonly Story Story = new Story();

        public Range Range => Story.Whole;
        public bool LinkToPrevious { get; set; }
    }

    /// <summary>A new, blank paragraph goes at the end of the story (the document body, a header or a footer).</summary>
    public class Paragraphs
    {
        readonly Story story;

        internal Paragraphs(Story story) { this.story = story; }

        public Paragraph Add() { var p = new Paragraph(story); story.Blocks.Add(p); return p; }
    }

    /// <summary>A paragraph of a story, or the content of a table cell. Its text is followed by one mark
    /// character, as in Word.</summary>
    public class Paragraph
    {
        internal readonly Story Story;
        internal string Chars = "";
        internal readonly Dictionary<string, object> Format = new Dictionary<string, object>();
        internal OMath Math;

        internal Paragraph(Story story) { Story = story; }

        public Range Range
        {
            get { int at = Story.Start(this); return new Range(Story, at, at + Chars.Length + 1); }
        }

        public WdReadingOrder ReadingOrder
        {
            get { return Range.Get<WdReadingOrder>("ReadingOrder"); }
            set { Range.Set("ReadingOrder", value); }
        }
    }

    /// <summary>Characters Start to End of a story, counted as Word counts them: a paragraph's or cell's text and
    /// one mark after it. Formatting set on a range goes to every paragraph and cell it touches.</summary>
    public class Range
    {
        internal readonly Story Story;
        internal readonly int Start;
        int end;

        internal Range(Story story, int start, int end) { Story = story; Start = start; this.end = end; }

        public int End { get { return end; } set { end = value; } }

        /// <summary>Setting it puts the text in place of the range's characters in the paragraph where the range
        /// starts (marks stay); the range then spans the new text.</summary>
        public string Text
        {
            get { return Story.Flat.Substring(Start, end - Start); }
            set { end = Story.Replace(Start, end, value); }
        }

        public Font Font => new Font(this);
        public ParagraphFormat ParagraphFormat => new ParagraphFormat(this);
        public Borders Borders => new Borders(this);
        public Paragraphs Paragraphs => new Paragraphs(Story);
        public Tables Tables => new Tables();
        public Fields Fields => new Fields();
        public OMaths OMaths => new OMaths(this);

        /// <summary>A new, blank paragraph after the one holding the range's last character; the range grows
        /// over its mark.</summary>
        public void InsertParagraphAfter()
        {
            Story.Blocks.Insert(Story.BlockIndex(System.Math.Max(Start, end - 1)) + 1, new Paragraph(Story));
            end++;
        }

        public void set_Style(ref object prop) { Set("Style", prop); }

        internal IEnumerable<Paragraph> Covered => Story.Covered(Start, end);

        internal T Get<T>(string key)
        {
            object value;
            Paragraph first = Covered.First();
            return first.Format.TryGetValue(key, out value) ? (T)value : default(T);
        }

        internal void Set(string key, object value)
        {
            foreach (Paragraph p in Covered) p.Format[key] = value;
        }
    }

    public class Font
    {
        readonly Range range;

        internal Font(Range range) { this.range = range; }

        public string Name { get { return range.Get<string>("Font.Name"); } set { range.Set("Font.Name", value); } }
        public string NameBi { get { return range.Get<string>("Font.NameBi"); } set { range.Set("Font.NameBi", value); } }
        public float Size { get { return range.Get<float>("Font.Size"); } set { range.Set("Font.Size", value); } }
        public float SizeBi { get { return range.Get<float>("Font.SizeBi"); } set { range.Set("Font.SizeBi", value); } }
        public WdColor Color { get { return range.Get<WdColor>("Font.Color"); } set { range.Set("Font.Color", value); } }
        public WdUnderline Underline { get { return range.Get<WdUnderline>("Font.Underline"); } set { range.Set("Font.Underline", value); } }
    }

    public class ParagraphFormat
    {
        readonly Range range;

        internal ParagraphFormat(Range range) { this.range = range; }

        public WdParagraphAlignment Alignment
        {
            get { return range.Get<WdParagraphAlignment>("Alignment"); }
            set { range.Set("Alignment", value); }
        }
    }

    public class Borders
    {
        readonly Range range;

        internal Borders(Range range) { this.range = range; }

        public Border this[WdBorderType Index] => new Border(range, "Border." + Index + ".");
    }

    public class Border
    {
        readonly Range range;
        readonly string key;

        internal Border(Range range, string key) { this.range = range; this.key = key; }

        public WdLineStyle LineStyle { get { return range.Get<WdLineStyle>(key + "LineStyle"); } set { range.Set(key + "LineStyle", value); } }
        public WdColor Color { get { return range.Get<WdColor>(key + "Color"); } set { range.Set(key + "Color", value); } }
    }

    public class Tables
    {
        /// <summary>The table goes in before the paragraph where the range starts, which stays after it.</summary>
        public Table Add(Range Range, int NumRows, int NumColumns, object DefaultTableBehavior, object AutoFitBehavior)
        {
            var table = new Table(Range.Story, NumRows, NumColumns);
            Range.Story.Blocks.Insert(Range.Story.BlockIndex(Range.Start), table);
            return table;
        }
    }

    public class Table
    {
        internal readonly Paragraph[,] Cells;

        internal Table(Story story, int rows, int columns)
        {
            Cells = new Paragraph[rows, columns];
            for (int r = 0; r < rows; r++)
                for (int c = 0; c < columns; c++) Cells[r, c] = new Paragraph(story);
        }

        public Range Range
        {
            get
            {
                Paragraph first = Cells[0, 0], last = Cells[Cells.GetLength(0) - 1, Cells.GetLength(1) - 1];
                return new Range(first.Story, first.Story.Start(first), last.Range.End);
            }
        }

        /// <summary>1-based row and column, as in Word.</summary>
        public Cell Cell(int Row, int Column) { return new Cell(Cells[Row - 1, Column - 1]); }

        internal string Text
        {
            get
            {
                string text = "";
                for (int r = 0; r < Cells.GetLength(0); r++)
                    text += string.Join("\t", Enumerable.Range(0, Cells.GetLength(1)).Select(c => Cells[r, c].Chars)) + Environment.NewLine;
                return text;
            }
        }
    }

    public class Cell
    {
        readonly Paragraph content;

        internal Cell(Paragraph content) { this.content = content; }

        public Range Range => content.Range;
    }

    public class InlineShapes
    {
        /// <summary>The picture takes the range's place in the text and shows as its file name.</summary>
        public InlineShape AddPicture(string FileName, bool LinkToFile, bool SaveWithDocument, Range Range)
        {
            Range.Text = "[picture: " + FileName + "]";
            return new InlineShape();
        }
    }

    /// <summary>A picture in the text; the program calls none of its members.</summary>
    public class InlineShape { }

    /// <summary>Named by an alias in the program, which calls none of its members.</summary>
    public class Shapes { }

    public class Fields
    {
        /// <summary>The field takes the range's place and shows its code, e.g. { PAGE }: there are no pages here
        /// to number.</summary>
        public void Add(Range Range, WdFieldType Type)
        {
            Range.Text = "{ " + Type.ToString().Substring("wdField".Length).ToUpperInvariant() + " }";
        }
    }

    public class OMaths
    {
        readonly Range range;

        internal OMaths(Range range) { this.range = range; }

        /// <summary>The paragraph where the range starts becomes an equation; its text stays in the linear form
        /// given.</summary>
        public Range Add(Range Range)
        {
            Paragraph p = Range.Story.Covered(Range.Start, Range.Start).First();
            p.Math = new OMath(p);
            return Range;
        }

        /// <summary>1-based, as in Word: the equations in the paragraphs this range touches.</summary>
        public OMath this[int Index] => range.Covered.Where(p => p.Math != null).Select(p => p.Math).ElementAt(Index - 1);
    }

    public class OMath
    {
        readonly Paragraph paragraph;

        internal OMath(Paragraph paragraph) { this.paragraph = paragraph; }

        public WdOMathType Type { get; set; }
        public Range Range => paragraph.Range;

        /// <summary>Word would draw the linear text as a built-up equation; the text itself does not change.</summary>
        public void BuildUp() { }
    }

    /// <summary>The blocks of a document body, header or footer in order: paragraphs and tables.</summary>
    internal class Story
    {
        internal readonly List<object> Blocks = new List<object>();

        internal Story() { Blocks.Add(new Paragraph(this)); }

        /// <summary>Each paragraph and cell (row by row) with its block and the position of its first character.</summary>
        IEnumerable<(object Block, Paragraph Unit, int At)> Layout()
        {
            int at = 0;
            foreach (object block in Blocks)
                foreach (Paragraph p in block is Table t ? t.Cells.Cast<Paragraph>() : new[] { (Paragraph)block })
                {
                    yield return (block, p, at);
                    at += p.Chars.Length + 1;
                }
        }

        /// <summary>The paragraph or cell holding position at (the last one past the end).</summary>
        (object Block, Paragraph Unit, int At) Holding(int at) { return Layout().Last(u => u.At <= at); }

        internal int Start(Paragraph p) { return Layout().First(u => u.Unit == p).At; }
        internal int BlockIndex(int at) { return Blocks.IndexOf(Holding(at).Block); }
        internal string Flat => string.Concat(Layout().Select(u => u.Unit.Chars + "\r"));
        internal Range Whole => new Range(this, 0, Flat.Length);

        /// <summary>The paragraphs and cells that characters start to end touch; a collapsed range touches the one
        /// it is in.</summary>
        internal IEnumerable<Paragraph> Covered(int start, int end)
        {
            int stop = System.Math.Max(end, start + 1);
            return Layout().Where(u => u.At < stop && start < u.At + u.Unit.Chars.Length + 1).Select(u => u.Unit);
        }

        /// <summary>Puts text in place of characters start to end of the paragraph holding start, keeping its
        /// mark; returns the new end of the range.</summary>
        internal int Replace(int start, int end, string text)
        {
            var u = Holding(start);
            int from = start - u.At, to = System.Math.Max(from, System.Math.Min(end - u.At, u.Unit.Chars.Length));
            bool mark = end > u.At + u.Unit.Chars.Length;
            u.Unit.Chars = u.Unit.Chars.Remove(from, to - from).Insert(from, text);
            return start + text.Length + (mark ? 1 : 0);
        }

        internal string Text => string.Concat(Blocks.Select(b => b is Table t ? t.Text : ((Paragraph)b).Chars + Environment.NewLine));
    }

    public enum WdBuiltinStyle { wdStyleHeading1, wdStyleHeading2, wdStyleHeading3 }
    public enum WdParagraphAlignment { wdAlignParagraphLeft, wdAlignParagraphCenter, wdAlignParagraphRight, wdAlignParagraphJustify }
    public enum WdPaperSize { wdPaperA4 }
    public enum WdReadingOrder { wdReadingOrderRtl, wdReadingOrderLtr }
    /// <summary>R + 0x100 * G + 0x10000 * B, as Word packs colours.</summary>
    public enum WdColor { wdColorGray20 = 0xCCCCCC }
    public enum WdHeaderFooterIndex { wdHeaderFooterPrimary }
    public enum WdBorderType { wdBorderTop }
    public enum WdLineStyle { wdLineStyleDashDotStroked }
    public enum WdUnderline { wdUnderlineNone }
    public enum WdOMathType { wdOMathInline }
    public enum WdFieldType { wdFieldPage }
}
