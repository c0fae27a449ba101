// Stands in for DevExpress.XtraRichEdit.API.Native (the rich-text document model) and DevExpress.XtraRichEdit.API.Layout
// (pages of a laid-out document). A document is held in memory as a run of characters, each with its own character
// formatting; a paragraph ends with a paragraph mark that carries the paragraph formatting and, inside a table, the
// cell it belongs to. Positions count characters (a paragraph mark, a picture and a field count one each), so ranges,
// positions, tables, rows and cells all map onto that run. Sizes are kept in points and read and written in the
// document's Unit.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Text;
using DevExpress.Drawing.Printing;
using DevExpress.Office;

namespace DevExpress.XtraRichEdit.API.Native
{
    public enum ParagraphAlignment { Left, Right, Center, Justify }
    public enum UnderlineType { None, Single }
    public enum WidthType { Auto, Fixed }
    public enum HeightType { AtLeast, Exact }
    public enum TableCellVerticalAlignment { Top, Center, Bottom }
    public enum BorderLineStyle { None, Single, Thick, Double, Dotted, Dashed }
    public enum AutoFitBehaviorType { FixedColumnWidth }

    // ------------------------------------------------------------------ the character run
    /// <summary>Character formatting set directly on a character (null: not set here, taken from the styles).</summary>
    internal sealed class RunProps
    {
        internal string FontName;
        internal float? FontSize;
        internal bool? Bold, Italic;
        internal UnderlineType? Underline;
        internal Color? ForeColor, BackColor;
        internal CharacterStyle Style;
        internal RunProps Clone() => (RunProps)MemberwiseClone();
    }

    /// <summary>Paragraph formatting set directly on a paragraph (sizes in points).</summary>
    internal sealed class ParaProps
    {
        internal ParagraphAlignment? Alignment;
        internal float? LeftIndent, RightIndent, FirstLineIndent, SpaceBefore, SpaceAfter, LineSpacingMultiplier;
        internal ParagraphStyle Style;
        internal ParaProps Clone() => (ParaProps)MemberwiseClone();
    }

    /// <summary>One character of a document: a letter, a tab, a page break ('\f'), or one of the kinds below.</summary>
    internal class Node
    {
        internal char Ch;
        internal RunProps Run;
        internal Node(char ch, RunProps run) { Ch = ch; Run = run ?? new RunProps(); }
    }

    /// <summary>The mark that ends a paragraph; inside a table, the cell whose paragraph it ends.</summary>
    internal sealed class ParaNode : Node
    {
        internal ParaProps Para;
        internal TableCell Cell;
        internal ParaNode(RunProps run, ParaProps para, TableCell cell) : base('\r', run) { Para = para ?? new ParaProps(); Cell = cell; }
    }

    /// <summary>A picture: inline, or floating at an offset from the page's top left corner (sizes in points).</summary>
    internal sealed class PictureNode : Node
    {
        /// <summary>The picture's bytes: JPEG for a JPEG picture, else PNG.</summary>
        internal byte[] Png;
        internal bool IsJpeg => Png.Length > 2 && Png[0] == 0xFF && Png[1] == 0xD8;
        internal SizeF Size;
        internal bool Floating;
        /// <summary>A floating picture given an offset is placed on the page there; one without stays where it is
        /// anchored, taking its room in the text.</summary>
        internal bool Positioned;
        internal bool PlacedOnPage => Floating && Positioned;
        internal float OffsetX, OffsetY;
        internal PictureNode(RunProps run, Image img) : base('\uFFFC', run)
        {
            var format = img.RawFormat.Guid == System.Drawing.Imaging.ImageFormat.Jpeg.Guid ? System.Drawing.Imaging.ImageFormat.Jpeg : System.Drawing.Imaging.ImageFormat.Png;
            using (var ms = new MemoryStream()) { img.Save(ms, format); Png = ms.ToArray(); }
            Size = SizeOf(img);
        }

        /// <summary>A picture's own size in points (at its resolution, else 96 dots per inch).</summary>
        internal static SizeF SizeOf(Image img)
        {
            float dx = img.HorizontalResolution > 1 ? img.HorizontalResolution : 96, dy = img.VerticalResolution > 1 ? img.VerticalResolution : 96;
            return new SizeF(img.Width * 72f / dx, img.Height * 72f / dy);
        }
        internal PictureNode(RunProps run, byte[] png, SizeF size) : base('\uFFFC', run) { Png = png; Size = size; }
    }

    /// <summary>A field (PAGE, NUMPAGES …) shown as its result where the document is laid out.</summary>
    internal sealed class FieldNode : Node
    {
        internal string Code;
        internal FieldNode(RunProps run, string code) : base('\u0013', run) { Code = (code ?? "").Trim(); }
    }

    internal static class UnitConv
    {
        internal static float PerPoint(DocumentUnit u)
        {
            switch (u)
            {
                case DocumentUnit.Inch: return 1f / 72f;
                case DocumentUnit.Millimeter: return 25.4f / 72f;
                case DocumentUnit.Centimeter: return 2.54f / 72f;
                case DocumentUnit.Point: return 1f;
                default: return 300f / 72f;                      // documents: 300 to the inch
            }
        }
        internal static float ToPt(float v, DocumentUnit u) => v / PerPoint(u);
        internal static float FromPt(float v, DocumentUnit u) => v * PerPoint(u);
    }

    // ------------------------------------------------------------------ positions and ranges
    public class DocumentPosition
    {
        internal readonly int Pos;
        internal DocumentPosition(int pos) { Pos = pos; }
        public int ToInt() => Pos;
        public override string ToString() => Pos.ToString();
    }

    public class DocumentRange
    {
        internal readonly SubDocument Owner;
        internal readonly int S, L;
        internal DocumentRange(SubDocument owner, int start, int length) { Owner = owner; S = Math.Max(0, start); L = Math.Max(0, length); }
        public DocumentPosition Start => new DocumentPosition(S);
        public DocumentPosition End => new DocumentPosition(S + L);
        public int Length => L;
        public override string ToString() => Owner.GetText(this);
    }

    // ------------------------------------------------------------------ character and paragraph properties
    /// <summary>The character formatting of a range: reading gives the value all characters share (else null);
    /// setting applies it to every character of the range.</summary>
    public class CharacterProperties
    {
        private readonly SubDocument doc;
        private readonly int start, length;
        internal CharacterProperties(SubDocument d, int s, int l) { doc = d; start = s; length = Math.Max(1, l); }

        private IEnumerable<RunProps> Runs()
        {
            int end = Math.Min(doc.Nodes.Count, start + length);
            for (int i = start; i < end; i++) yield return doc.Nodes[i].Run;
        }
        private T? Common<T>(Func<Eff, T> f) where T : struct
        {
            T? v = null;
            int end = Math.Min(doc.Nodes.Count, start + length);
            for (int i = start; i < end; i++)
            {
                var e = doc.OwnerDoc.Effective(doc, i);
                T x = f(e);
                if (v == null) v = x; else if (!v.Value.Equals(x)) return null;
            }
            return v;
        }
        private void Set(Action<RunProps> a) { foreach (var r in Runs()) a(r); doc.Changed(); }

        public string FontName
        {
            get
            {
                string f = null;
                int end = Math.Min(doc.Nodes.Count, start + length);
                for (int i = start; i < end; i++) { var x = doc.OwnerDoc.Effective(doc, i).Font; if (f == null) f = x; else if (f != x) return null; }
                return f;
            }
            set => Set(r => r.FontName = value);
        }
        public float? FontSize { get => Common(e => e.Size); set => Set(r => r.FontSize = value); }
        public bool? Bold { get => Common(e => e.Bold); set => Set(r => r.Bold = value); }
        public bool? Italic { get => Common(e => e.Italic); set => Set(r => r.Italic = value); }
        public Color? ForeColor { get => Common(e => e.Color); set => Set(r => r.ForeColor = value); }
    }

    /// <summary>The paragraph formatting of the paragraphs a range touches (sizes in the document's Unit).</summary>
    public class ParagraphProperties
    {
        private readonly SubDocument doc;
        private readonly List<ParaNode> marks;
        internal ParagraphProperties(SubDocument d, int s, int l) { doc = d; marks = d.MarksIn(s, l); }

        private T? Common<T>(Func<ParaProps, T?> f) where T : struct
        {
            T? v = null;
            foreach (var m in marks) { var x = f(m.Para); if (v == null) v = x; else if (!Equals(v, x)) return null; }
            return v;
        }
        private void Set(Action<ParaProps> a) { foreach (var m in marks) a(m.Para); doc.Changed(); }
        private float? Get(Func<ParaProps, float?> f) { var v = Common(f); return v == null ? (float?)null : doc.FromPt(v.Value); }
        private float? Pt(float? v) => v == null ? (float?)null : doc.ToPt(v.Value);

        public ParagraphAlignment? Alignment { get => Common<ParagraphAlignment>(p => p.Alignment ?? p.Style?.EffAlignment ?? ParagraphAlignment.Left); set => Set(p => p.Alignment = value); }
        public float? LeftIndent { get => Get(p => p.LeftIndent); set => Set(p => p.LeftIndent = Pt(value)); }
    }

    /// <summary>Formatting resolved through direct formatting, character style, paragraph style and defaults.</summary>
    internal struct Eff
    {
        internal string Font;
        internal float Size;
        internal bool Bold, Italic, Underline;
        internal Color Color, Back;
    }

    // ------------------------------------------------------------------ styles
    /// <summary>What paragraph and character styles share: a name, a parent and character formatting.</summary>
    public abstract class StyleBase
    {
        public string Name { get; set; } = "";
        public string FontName { get; set; }
        public float? FontSize { get; set; }
        public bool? Bold { get; set; }
        public bool? Italic { get; set; }
        public UnderlineType? Underline { get; set; }
        public Color? ForeColor { get; set; }
        public Color? BackColor { get; set; }
        internal abstract StyleBase ParentBase { get; }

        internal void ApplyTo(ref Eff e)
        {
            ParentBase?.ApplyTo(ref e);
            if (FontName != null) e.Font = FontName;
            if (FontSize != null) e.Size = FontSize.Value;
            if (Bold != null) e.Bold = Bold.Value;
            if (Italic != null) e.Italic = Italic.Value;
            if (Underline != null) e.Underline = Underline.Value != UnderlineType.None;
            if (ForeColor != null) e.Color = ForeColor.Value;
            if (BackColor != null) e.Back = BackColor.Value;
        }
        public override string ToString() => Name;
    }

    public class CharacterStyle : StyleBase
    {
        public CharacterStyle Parent { get; set; }
        internal override StyleBase ParentBase => Parent;
    }

    /// <summary>A paragraph style: character formatting plus paragraph formatting (sizes in points).</summary>
    public class ParagraphStyle : StyleBase
    {
        private float? leftIndent, firstLineIndent, spaceBefore, spaceAfter, rightIndent;
        public ParagraphStyle Parent { get; set; }
        public ParagraphAlignment? Alignment { get; set; }
        public float? LineSpacingMultiplier { get; set; }
        internal override StyleBase ParentBase => Parent;

        internal float? EffLeftOwn => leftIndent;
        internal float? EffRightOwn => rightIndent;
        internal float? EffFirstOwn => firstLineIndent;
        internal float? EffBeforeOwn => spaceBefore;
        internal float? EffAfterOwn => spaceAfter;
        internal void SetOwn(ParaProps p) { leftIndent = p.LeftIndent; rightIndent = p.RightIndent; firstLineIndent = p.FirstLineIndent; spaceBefore = p.SpaceBefore; spaceAfter = p.SpaceAfter; }

        internal ParagraphAlignment? EffAlignment => Alignment ?? Parent?.EffAlignment;
        internal float? EffLeft => leftIndent ?? Parent?.EffLeft;
        internal float? EffRight => rightIndent ?? Parent?.EffRight;
        internal float? EffFirst => firstLineIndent ?? Parent?.EffFirst;
        internal float? EffBefore => spaceBefore ?? Parent?.EffBefore;
        internal float? EffAfter => spaceAfter ?? Parent?.EffAfter;
        internal float? EffLineSpacing => LineSpacingMultiplier ?? Parent?.EffLineSpacing;
    }

    /// <summary>Styles by index or by name; CreateNew makes one that Add puts in the document.</summary>
    public class StyleCollection<T> : IEnumerable<T> where T : StyleBase
    {
        private readonly List<T> items = new List<T>();
        private readonly Func<T> make;
        internal StyleCollection(Func<T> make) { this.make = make; }
        public int Count => items.Count;
        public T this[int index] => items[index];
        public T this[string name] => items.FirstOrDefault(s => string.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase));
        public T CreateNew() => make();
        public void Add(T style) { var old = this[style.Name]; if (old != null) items.Remove(old); items.Add(style); }
        internal void Clear() => items.Clear();
        public IEnumerator<T> GetEnumerator() => items.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => items.GetEnumerator();
    }

    public class ParagraphStyleCollection : StyleCollection<ParagraphStyle>
    {
        internal ParagraphStyleCollection() : base(() => new ParagraphStyle()) { }
    }

    public class CharacterStyleCollection : StyleCollection<CharacterStyle>
    {
        internal CharacterStyleCollection() : base(() => new CharacterStyle()) { }
    }

    // ------------------------------------------------------------------ fields, shapes, images
    public class Field
    {
        internal Field() { }
    }

    /// <summary>The fields, shapes or pictures of a sub-document.</summary>
    public abstract class InlineObjectCollection
    {
        internal readonly SubDocument Doc;
        internal InlineObjectCollection(SubDocument d) { Doc = d; }

        /// <summary>Puts a new object's character at pos, formatted as the text there.</summary>
        internal TNode Put<TNode>(DocumentPosition pos, Func<RunProps, TNode> make) where TNode : Node
        {
            var n = make(Doc.RunAt(pos.Pos).Clone());
            Doc.InsertNodes(pos.Pos, new List<Node> { n });
            return n;
        }
    }

    public class FieldCollection : InlineObjectCollection
    {
        internal FieldCollection(SubDocument d) : base(d) { }
        /// <summary>Inserts a field with this code (PAGE, NUMPAGES …) at pos.</summary>
        public Field Create(DocumentPosition pos, string code) { Put(pos, r => new FieldNode(r, code)); return new Field(); }
        /// <summary>Field results are worked out where the document is laid out (page numbers per page).</summary>
        public void Update() => Doc.Changed();
    }

    /// <summary>A picture of a document; OffsetX/Y place a floating picture from the page's top left corner.</summary>
    public class Shape
    {
        private readonly SubDocument doc;
        internal readonly PictureNode Node;
        internal Shape(SubDocument d, PictureNode n) { doc = d; Node = n; }
        public float OffsetX { get => doc.FromPt(Node.OffsetX); set { Node.OffsetX = doc.ToPt(value); Node.Positioned = true; doc.Changed(); } }
        public float OffsetY { get => doc.FromPt(Node.OffsetY); set { Node.OffsetY = doc.ToPt(value); Node.Positioned = true; doc.Changed(); } }
    }

    public class ShapeCollection : InlineObjectCollection
    {
        internal ShapeCollection(SubDocument d) : base(d) { }
        /// <summary>Inserts a floating picture anchored at pos.</summary>
        public Shape InsertPicture(DocumentPosition pos, Image image) => new Shape(Doc, Put(pos, r => new PictureNode(r, image) { Floating = true }));
    }

    public class DocumentImageCollection : InlineObjectCollection
    {
        internal DocumentImageCollection(SubDocument d) : base(d) { }
        /// <summary>The inline pictures.</summary>
        public int Count => Doc.Nodes.OfType<PictureNode>().Count(n => !n.Floating);
        /// <summary>Inserts an inline picture at pos.</summary>
        public void Insert(DocumentPosition pos, Image image) => Put(pos, r => new PictureNode(r, image));
    }

    // ------------------------------------------------------------------ tables
    public class TableCellBorder
    {
        private readonly TableCell cell;
        private BorderLineStyle style = BorderLineStyle.Single;
        private Color color = Color.Black;
        private float width = 0.5f;
        internal TableCellBorder(TableCell c) { cell = c; }
        public BorderLineStyle LineStyle { get => style; set { style = value; cell.Changed(); } }
        public Color LineColor { get => color; set { color = value; cell.Changed(); } }
        /// <summary>The line's thickness in points.</summary>
        public float LineThickness { get => width; set { width = value; cell.Changed(); } }
        internal void CopyFrom(TableCellBorder b) { style = b.style; color = b.color; width = b.width; }
    }

    public class TableCellBorders
    {
        internal TableCellBorders(TableCell c) { Top = new TableCellBorder(c); Bottom = new TableCellBorder(c); Left = new TableCellBorder(c); Right = new TableCellBorder(c); }
        public TableCellBorder Top { get; }
        public TableCellBorder Bottom { get; }
        public TableCellBorder Left { get; }
        public TableCellBorder Right { get; }
        internal TableCellBorder[] All => new[] { Top, Right, Bottom, Left };
    }

    public class TableCell
    {
        internal ParaNode End;
        private float height, preferredWidth;
        private Color background = Color.Empty;
        private WidthType widthType = WidthType.Auto;
        private HeightType heightType = HeightType.AtLeast;
        private TableCellVerticalAlignment vAlign;

        internal TableCell(TableRow row) { Row = row; Borders = new TableCellBorders(this); }
        internal Document Doc => Row.Table.Doc;
        internal void Changed() => Row.Table.Owner.Changed();

        public TableRow Row { get; internal set; }
        public Table Table => Row.Table;
        public TableCellBorders Borders { get; }

        /// <summary>From the cell's first character up to (not including) its end mark.</summary>
        public DocumentRange Range
        {
            get
            {
                var d = Row.Table.Owner;
                int e = d.IndexOf(End), s = e;
                while (s > 0 && !(d.Nodes[s - 1] is ParaNode p && p.Cell != this)) s--;
                return new DocumentRange(d, s, e - s);
            }
        }
        public Color BackgroundColor { get => background; set { background = value; Changed(); } }
        public float Height { get => Doc.FromPt(height); set { height = Doc.ToPt(value); Changed(); } }
        public HeightType HeightType { get => heightType; set { heightType = value; Changed(); } }
        public float PreferredWidth { get => Doc.FromPt(preferredWidth); set { preferredWidth = Doc.ToPt(value); if (widthType == WidthType.Auto) widthType = WidthType.Fixed; Changed(); } }
        public WidthType PreferredWidthType { get => widthType; set { widthType = value; Changed(); } }
        public TableCellVerticalAlignment VerticalAlignment { get => vAlign; set { vAlign = value; Changed(); } }

        internal float HeightPt { get => height; set => height = value; }
        internal float WidthPt { get => preferredWidth; set => preferredWidth = value; }

        internal void CopyFormat(TableCell c)
        {
            height = c.height; preferredWidth = c.preferredWidth; background = c.background; widthType = c.widthType;
            heightType = c.heightType; vAlign = c.vAlign;
            for (int i = 0; i < 4; i++) Borders.All[i].CopyFrom(c.Borders.All[i]);
        }
    }

    /// <summary>The cells of a row, rows of a table, tables or sections of a document, by index.</summary>
    public abstract class DocumentObjectList<T> : IEnumerable<T> where T : class
    {
        internal abstract List<T> Items { get; }
        public int Count => Items.Count;
        public T this[int index] => Items[index];
        public IEnumerator<T> GetEnumerator() => Items.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class TableCellCollection : DocumentObjectList<TableCell>
    {
        private readonly TableRow row;
        internal TableCellCollection(TableRow r) { row = r; }
        internal override List<TableCell> Items => row.CellList;
        /// <summary>Adds an empty cell at the end of the row, formatted as the last one.</summary>
        public TableCell Append()
        {
            var t = row.Table;
            var src = row.LastCell;
            var c = new TableCell(row);
            c.CopyFormat(src);
            c.End = t.NewMark(src.End, c);
            t.Owner.InsertNodes(t.Owner.IndexOf(src.End) + 1, new List<Node> { c.End });
            row.CellList.Add(c);
            return c;
        }
    }

    public class TableRow
    {
        internal readonly List<TableCell> CellList = new List<TableCell>();
        internal TableRow(Table t) { Table = t; Cells = new TableCellCollection(this); }
        public Table Table { get; }
        public TableCellCollection Cells { get; }
        public TableCell FirstCell => CellList[0];
        public TableCell LastCell => CellList[CellList.Count - 1];
        public int Index => Table.RowList.IndexOf(this);
        public DocumentRange Range
        {
            get { int s = FirstCell.Range.S, e = Table.Owner.IndexOf(LastCell.End) + 1; return new DocumentRange(Table.Owner, s, e - s); }
        }
    }

    public class TableRowCollection : DocumentObjectList<TableRow>
    {
        private readonly Table table;
        internal TableRowCollection(Table t) { table = t; }
        internal override List<TableRow> Items => table.RowList;
        /// <summary>Adds a row after row index with as many empty cells, formatted as that row's cells.</summary>
        public TableRow InsertAfter(int index) => table.InsertRow(index);
    }

    public class Table
    {
        internal readonly List<TableRow> RowList = new List<TableRow>();
        internal readonly SubDocument Owner;
        private float preferredWidth;
        private WidthType widthType = WidthType.Auto;
        private int updates;

        internal Table(SubDocument owner) { Owner = owner; Rows = new TableRowCollection(this); }
        internal Document Doc => Owner.OwnerDoc;

        public TableRowCollection Rows { get; }
        public TableRow FirstRow => RowList[0];
        public TableRow LastRow => RowList[RowList.Count - 1];
        public TableCell this[int row, int column] => RowList[row].CellList[column];
        public WidthType PreferredWidthType { get => widthType; set { widthType = value; Owner.Changed(); } }
        internal float WidthPt { get => preferredWidth; set => preferredWidth = value; }
        /// <summary>Columns as wide as their contents (else the table takes the page's width).</summary>
        internal bool FitContents;
        public DocumentRange Range
        {
            get { int s = FirstRow.Range.S, e = Owner.IndexOf(LastRow.LastCell.End) + 1; return new DocumentRange(Owner, s, e - s); }
        }

        public void SetPreferredWidth(float width, WidthType type) { preferredWidth = Doc.ToPt(width); widthType = type; Owner.Changed(); }
        public void BeginUpdate() { if (updates++ == 0) Owner.BeginUpdate(); }
        public void EndUpdate() { if (updates > 0 && --updates == 0) Owner.EndUpdate(); }
        public void ForEachCell(Action<TableCell, int, int> action)
        {
            for (int r = 0; r < RowList.Count; r++) for (int c = 0; c < RowList[r].CellList.Count; c++) action(RowList[r].CellList[c], r, c);
        }

        /// <summary>A cell's end mark with the paragraph and run formatting of another mark.</summary>
        internal ParaNode NewMark(ParaNode like, TableCell cell) => new ParaNode(like?.Run.Clone(), like?.Para.Clone(), cell);

        internal TableRow InsertRow(int index)
        {
            var src = RowList[index];
            var row = new TableRow(this);
            var marks = new List<Node>();
            foreach (var sc in src.CellList)
            {
                var c = new TableCell(row);
                c.CopyFormat(sc);
                c.End = NewMark(sc.End, c);
                row.CellList.Add(c);
                marks.Add(c.End);
            }
            Owner.InsertNodes(Owner.IndexOf(src.LastCell.End) + 1, marks);
            RowList.Insert(index + 1, row);
            return row;
        }
    }

    public class TableCollection : DocumentObjectList<Table>
    {
        private readonly SubDocument doc;
        internal TableCollection(SubDocument d) { doc = d; }
        internal override List<Table> Items => doc.TableList;
        public Table Create(DocumentPosition pos, int rows, int columns, AutoFitBehaviorType autoFit) => Create(pos, rows, columns);

        /// <summary>Inserts an empty table at the paragraph of pos (a paragraph holding text before pos is split there),
        /// with single black borders on every cell.</summary>
        public Table Create(DocumentPosition pos, int rows, int columns)
        {
            int p = pos.Pos;
            if (p > 0 && !(doc.Nodes[p - 1] is ParaNode)) { doc.InsertText(new DocumentPosition(p), "\r"); p++; }
            var like = doc.MarkAt(p);
            var t = new Table(doc);
            var marks = new List<Node>();
            for (int r = 0; r < Math.Max(1, rows); r++)
            {
                var row = new TableRow(t);
                for (int c = 0; c < Math.Max(1, columns); c++)
                {
                    var cell = new TableCell(row);
                    cell.End = new ParaNode(like.Run.Clone(), like.Para.Clone(), cell);
                    row.CellList.Add(cell);
                    marks.Add(cell.End);
                }
                t.RowList.Add(row);
            }
            doc.InsertNodes(p, marks);
            doc.TableList.Add(t);
            doc.SortTables();
            doc.Changed();
            return t;
        }
    }

    // ------------------------------------------------------------------ sections
    public class SectionMargins
    {
        private readonly Document doc;
        internal float L = 72, R = 72, T = 72, B = 72, FooterOffset = 36, HeaderOffset = 36;
        internal SectionMargins(Document d) { doc = d; }
        public float Left { get => doc.FromPt(L); set { L = doc.ToPt(value); doc.Changed(); } }
        public float Right { get => doc.FromPt(R); set { R = doc.ToPt(value); doc.Changed(); } }
        public float Top { get => doc.FromPt(T); set { T = doc.ToPt(value); doc.Changed(); } }
        public float Bottom { get => doc.FromPt(B); set { B = doc.ToPt(value); doc.Changed(); } }
    }

    /// <summary>The paper of a section; Landscape turns it.</summary>
    public class SectionPage
    {
        private readonly Document doc;
        private DXPaperKind kind = DXPaperKind.Letter;
        internal float W = 612, H = 792;   // portrait, points
        internal bool IsLandscape;
        internal SectionPage(Document d) { doc = d; }

        public bool Landscape { get => IsLandscape; set { IsLandscape = value; doc.Changed(); } }
        public DXPaperKind PaperKind
        {
            get => kind;
            set { kind = value; var s = PaperSize(value); W = s.Width; H = s.Height; doc.Changed(); }
        }
        internal SizeF SizePt => IsLandscape ? new SizeF(H, W) : new SizeF(W, H);

        /// <summary>Portrait size of a paper kind in points.</summary>
        internal static SizeF PaperSize(DXPaperKind k)
        {
            switch (k)
            {
                case DXPaperKind.Legal: return new SizeF(612, 1008);
                case DXPaperKind.A4: return new SizeF(595.3f, 841.9f);
                case DXPaperKind.A5: return new SizeF(419.5f, 595.3f);
                case DXPaperKind.Executive: return new SizeF(522, 756);
                default: return new SizeF(612, 792);
            }
        }
    }

    public class Section
    {
        private readonly Document doc;
        internal SubDocument Footer;
        private bool differentFirstPage;
        internal Section(Document d) { doc = d; Page = new SectionPage(d); Margins = new SectionMargins(d); }

        public SectionPage Page { get; }
        public SectionMargins Margins { get; }
        public bool DifferentFirstPage { get => differentFirstPage; set { differentFirstPage = value; doc.Changed(); } }

        /// <summary>The footer to edit (an own copy is made of a footer taken from the section before).</summary>
        public SubDocument BeginUpdateFooter() => Footer ?? (Footer = EffectiveFooter?.Copy() ?? new SubDocument(doc));
        public void EndUpdateFooter(SubDocument document) => doc.Changed();
        /// <summary>Drops the section's own footer: it shows the footer of the section before.</summary>
        public void LinkFooterToPrevious() { if (Index > 0) { Footer = null; doc.Changed(); } }
        public int Index => doc.SectionList.IndexOf(this);

        internal SubDocument EffectiveFooter => Footer ?? (Index > 0 ? doc.SectionList[Index - 1].EffectiveFooter : null);
    }

    public class SectionCollection : DocumentObjectList<Section>
    {
        private readonly Document doc;
        internal SectionCollection(Document d) { doc = d; }
        internal override List<Section> Items => doc.SectionList;
    }

    // ------------------------------------------------------------------ sub-documents and the document
    /// <summary>A run of paragraphs (the main body, a header or a footer) with the calls that edit it.</summary>
    public class SubDocument
    {
        internal readonly List<Node> Nodes = new List<Node>();
        internal readonly List<Table> TableList = new List<Table>();
        private readonly Document owner;
        private int updates;

        internal SubDocument(Document owner)
        {
            this.owner = owner;
            Nodes.Add(new ParaNode(null, null, null));
            Tables = new TableCollection(this);
            Fields = new FieldCollection(this);
            Shapes = new ShapeCollection(this);
            Images = new DocumentImageCollection(this);
        }

        internal Document OwnerDoc => owner ?? (Document)this;
        internal float ToPt(float v) => UnitConv.ToPt(v, OwnerDoc.Unit);
        internal float FromPt(float v) => UnitConv.FromPt(v, OwnerDoc.Unit);

        public TableCollection Tables { get; }
        public FieldCollection Fields { get; }
        public ShapeCollection Shapes { get; }
        public DocumentImageCollection Images { get; }

        /// <summary>All of the text: from 0 up to the final paragraph mark.</summary>
        public DocumentRange Range => new DocumentRange(this, 0, Nodes.Count - 1);

        public DocumentPosition CreatePosition(int pos) => new DocumentPosition(Math.Max(0, Math.Min(pos, Nodes.Count - 1)));
        public DocumentRange CreateRange(int start, int length) => new DocumentRange(this, start, Math.Min(length, Nodes.Count - start));

        public void BeginUpdate() => updates++;
        public void EndUpdate() { if (updates > 0 && --updates == 0) Changed(); }

        internal void Changed()
        {
            OwnerDoc.Version++;
            if (updates > 0) return;
            if (owner != null) owner.Changed(); else ((Document)this).RaiseChanged();
        }

        internal int IndexOf(Node n) => Nodes.IndexOf(n);

        /// <summary>The paragraph mark that ends the paragraph holding pos.</summary>
        internal ParaNode MarkAt(int pos)
        {
            for (int i = Math.Max(0, pos); i < Nodes.Count; i++) if (Nodes[i] is ParaNode p) return p;
            return (ParaNode)Nodes[Nodes.Count - 1];
        }

        internal List<ParaNode> MarksIn(int start, int length)
        {
            var list = new List<ParaNode>();
            int i = Math.Max(0, start);
            for (; i < Nodes.Count && (i < start + length || list.Count == 0); i++) if (Nodes[i] is ParaNode p) list.Add(p);
            return list;
        }

        /// <summary>The character formatting new text at pos takes: that of the character before it in the same
        /// paragraph, else that of the paragraph's mark.</summary>
        internal RunProps RunAt(int pos)
        {
            if (pos > 0 && pos - 1 < Nodes.Count && !(Nodes[pos - 1] is ParaNode)) return Nodes[pos - 1].Run;
            return MarkAt(pos).Run;
        }

        internal void InsertNodes(int pos, List<Node> nodes)
        {
            pos = Math.Max(0, Math.Min(pos, Nodes.Count - 1));
            Nodes.InsertRange(pos, nodes);
            Changed();
        }

        /// <summary>The blocks of the text in order: each paragraph outside tables (its first character and its mark)
        /// and each table (with the index of its first character).</summary>
        internal IEnumerable<(int Start, int Mark, Table Table)> Blocks()
        {
            int i = 0;
            while (i < Nodes.Count)
            {
                int mark = i;
                while (!(Nodes[mark] is ParaNode)) mark++;
                var t = ((ParaNode)Nodes[mark]).Cell?.Table;
                yield return (i, mark, t);
                i = t != null ? IndexOf(t.LastRow.LastCell.End) + 1 : mark + 1;
            }
        }

        internal void SortTables() => TableList.Sort((a, b) => IndexOf(a.RowList[0].CellList[0].End).CompareTo(IndexOf(b.RowList[0].CellList[0].End)));

        /// <summary>Inserts text at pos: "\r\n", "\r" or "\n" end a paragraph (the new mark takes the formatting and
        /// the table cell of the paragraph it splits); "\f" is a page break.</summary>
        public DocumentRange InsertText(DocumentPosition pos, string text)
        {
            int p = Math.Max(0, Math.Min(pos.Pos, Nodes.Count - 1));
            var run = RunAt(p);
            var nodes = new List<Node>();
            text = (text ?? "").Replace("\r\n", "\r").Replace('\n', '\r').Replace('\v', '\r');
            foreach (char ch in text)
            {
                if (ch == '\r')
                {
                    var mark = MarkAt(p);
                    nodes.Add(new ParaNode(mark.Run.Clone(), mark.Para.Clone(), mark.Cell));
                }
                else nodes.Add(new Node(ch, run.Clone()));
            }
            InsertNodes(p, nodes);
            return new DocumentRange(this, p, nodes.Count);
        }

        /// <summary>Inserts text that stays in one paragraph (line breaks become spaces).</summary>
        public DocumentRange InsertSingleLineText(DocumentPosition pos, string text) =>
            InsertText(pos, (text ?? "").Replace("\r\n", " ").Replace('\r', ' ').Replace('\n', ' '));

        public DocumentRange AppendText(string text) => InsertText(Range.End, text);

        /// <summary>Removes the characters of a range (the final paragraph mark stays); table cells whose end mark
        /// goes are removed with it, and rows and tables left without cells.</summary>
        public void Delete(DocumentRange range)
        {
            int s = Math.Max(0, range.S), e = Math.Min(Nodes.Count - 1, range.S + range.L);
            if (e <= s) return;
            var gone = new HashSet<Node>(Nodes.GetRange(s, e - s));
            Nodes.RemoveRange(s, e - s);
            foreach (var t in TableList.ToArray())
            {
                foreach (var r in t.RowList.ToArray())
                {
                    r.CellList.RemoveAll(c => gone.Contains(c.End));
                    if (r.CellList.Count == 0) t.RowList.Remove(r);
                }
                if (t.RowList.Count == 0) TableList.Remove(t);
            }
            Changed();
        }

        /// <summary>The text of a range; a paragraph mark reads as "\r\n".</summary>
        public string GetText(DocumentRange range)
        {
            var sb = new StringBuilder();
            int end = Math.Min(Nodes.Count, range.S + range.L);
            for (int i = range.S; i < end; i++)
            {
                var n = Nodes[i];
                if (n is ParaNode) sb.Append("\r\n");
                else if (n is PictureNode || n is FieldNode) sb.Append(' ');
                else sb.Append(n.Ch);
            }
            return sb.ToString();
        }

        public string Text => GetText(Range);

        public CharacterProperties BeginUpdateCharacters(DocumentRange range) => new CharacterProperties(this, range.S, range.L);
        public CharacterProperties BeginUpdateCharacters(int start, int length) => new CharacterProperties(this, start, length);
        public void EndUpdateCharacters(CharacterProperties properties) => Changed();
        public ParagraphProperties BeginUpdateParagraphs(DocumentRange range) => new ParagraphProperties(this, range.S, range.L);
        public void EndUpdateParagraphs(ParagraphProperties properties) => Changed();

        /// <summary>A deep copy (a footer taken over from the section before).</summary>
        internal SubDocument Copy()
        {
            var d = new SubDocument(OwnerDoc);
            d.Nodes.Clear();
            d.AppendFrom(this);
            return d;
        }

        /// <summary>Appends copies of another sub-document's characters and tables (before this one's final mark
        /// when it holds anything, else in place of it).</summary>
        internal void AppendFrom(SubDocument src)
        {
            var map = new Dictionary<TableCell, TableCell>();
            foreach (var t in src.TableList)
            {
                var nt = new Table(this) { WidthPt = t.WidthPt, PreferredWidthType = t.PreferredWidthType };
                foreach (var r in t.RowList)
                {
                    var nr = new TableRow(nt);
                    foreach (var c in r.CellList) { var nc = new TableCell(nr); nc.CopyFormat(c); nr.CellList.Add(nc); map[c] = nc; }
                    nt.RowList.Add(nr);
                }
                TableList.Add(nt);
            }
            var copy = new List<Node>();
            foreach (var n in src.Nodes)
            {
                Node m;
                if (n is ParaNode p)
                {
                    var pn = new ParaNode(p.Run.Clone(), p.Para.Clone(), p.Cell != null && map.TryGetValue(p.Cell, out var nc) ? nc : null);
                    if (pn.Cell != null && p.Cell.End == p) pn.Cell.End = pn;
                    m = pn;
                }
                else if (n is PictureNode pic) m = new PictureNode(pic.Run.Clone(), pic.Png, pic.Size) { Floating = pic.Floating, Positioned = pic.Positioned, OffsetX = pic.OffsetX, OffsetY = pic.OffsetY };
                else if (n is FieldNode f) m = new FieldNode(f.Run.Clone(), f.Code);
                else m = new Node(n.Ch, n.Run.Clone());
                copy.Add(m);
            }
            if (Nodes.Count <= 1) { Nodes.Clear(); Nodes.AddRange(copy); }
            else { copy.RemoveAt(copy.Count - 1); Nodes.InsertRange(Nodes.Count - 1, copy); }
            SortTables();
        }
    }

    /// <summary>The main document: its body, sections, styles and measuring unit.</summary>
    public class Document : SubDocument
    {
        internal readonly List<Section> SectionList = new List<Section>();
        internal event EventHandler ContentChanged;
        /// <summary>Counts changes (a layout made at one version holds until the next change).</summary>
        internal int Version;

        internal Document() : base(null)
        {
            ParagraphStyles = new ParagraphStyleCollection();
            CharacterStyles = new CharacterStyleCollection();
            AddDefaultStyles();
            SectionList.Add(new Section(this));
        }

        private void AddDefaultStyles()
        {
            var normal = ParagraphStyles.CreateNew();
            normal.Name = "Normal";
            ParagraphStyles.Add(normal);
            var dpf = CharacterStyles.CreateNew();
            dpf.Name = "Default Paragraph Font";
            CharacterStyles.Add(dpf);
        }

        /// <summary>The unit in which sizes, margins, widths and offsets are read and written.</summary>
        public DocumentUnit Unit { get; set; } = DocumentUnit.Document;
        public SectionCollection Sections => new SectionCollection(this);
        public ParagraphStyleCollection ParagraphStyles { get; }
        public CharacterStyleCollection CharacterStyles { get; }
        internal string DefaultFontName = "Calibri";
        internal float DefaultFontSize = 11;

        internal void RaiseChanged() => ContentChanged?.Invoke(this, EventArgs.Empty);

        /// <summary>Empties the document: one empty paragraph, the default styles, one Letter section.</summary>
        internal void Reset()
        {
            Nodes.Clear();
            Nodes.Add(new ParaNode(null, null, null));
            TableList.Clear();
            ParagraphStyles.Clear();
            CharacterStyles.Clear();
            AddDefaultStyles();
            SectionList.Clear();
            SectionList.Add(new Section(this));
            DefaultFontName = "Calibri";
            DefaultFontSize = 11;
        }

        /// <summary>A paragraph's formatting with its style's, in points.</summary>
        internal XtraRichEdit.ParaFormat ParagraphFormat(ParaNode mark)
        {
            var p = mark.Para;
            var st = p.Style ?? ParagraphStyles["Normal"];
            return new XtraRichEdit.ParaFormat
            {
                Align = p.Alignment ?? st?.EffAlignment ?? ParagraphAlignment.Left,
                Left = p.LeftIndent ?? st?.EffLeft ?? 0,
                Right = p.RightIndent ?? st?.EffRight ?? 0,
                First = p.FirstLineIndent ?? st?.EffFirst ?? 0,
                Before = p.SpaceBefore ?? st?.EffBefore ?? 0,
                After = p.SpaceAfter ?? st?.EffAfter ?? 0,
                LineSpacing = p.LineSpacingMultiplier ?? st?.EffLineSpacing ?? 1
            };
        }

        /// <summary>The formatting of the character at index i of a sub-document, with styles and defaults.</summary>
        internal Eff Effective(SubDocument sub, int i)
        {
            i = Math.Max(0, Math.Min(i, sub.Nodes.Count - 1));
            var n = sub.Nodes[i];
            var e = new Eff { Font = DefaultFontName, Size = DefaultFontSize, Color = Color.Black, Back = Color.Empty };
            var mark = n as ParaNode ?? sub.MarkAt(i);
            (mark.Para.Style ?? ParagraphStyles["Normal"])?.ApplyTo(ref e);
            n.Run.Style?.ApplyTo(ref e);
            var r = n.Run;
            if (r.FontName != null) e.Font = r.FontName;
            if (r.FontSize != null) e.Size = r.FontSize.Value;
            if (r.Bold != null) e.Bold = r.Bold.Value;
            if (r.Italic != null) e.Italic = r.Italic.Value;
            if (r.Underline != null) e.Underline = r.Underline.Value != UnderlineType.None;
            if (r.ForeColor != null) e.Color = r.ForeColor.Value;
            if (r.BackColor != null) e.Back = r.BackColor.Value;
            return e;
        }
    }
}

namespace DevExpress.XtraRichEdit.API.Layout
{
    /// <summary>The range of characters a page area shows.</summary>
    public class FixedRange
    {
        internal FixedRange(int start, int length) { Start = start; Length = length; }
        public int Start { get; }
        public int Length { get; }
    }

    public class LayoutPageArea
    {
        internal LayoutPageArea(int start, int length) { Range = new FixedRange(start, length); }
        public FixedRange Range { get; }
    }

    public class LayoutPageAreaCollection : List<LayoutPageArea> { }

    /// <summary>One page of the laid-out document.</summary>
    public class LayoutPage
    {
        internal LayoutPage(int start, int length) { PageAreas.Add(new LayoutPageArea(start, length)); }
        public LayoutPageAreaCollection PageAreas { get; } = new LayoutPageAreaCollection();
    }
}
