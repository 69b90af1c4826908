// Stand-in for Aspose.Words (third-party document library): the document tree (nodes, composite nodes,
// document, sections, paragraphs, runs, fields, bookmarks, comments). Written from the callers in
// 011 TalraLix and 020 MinuteTraq; .docx reading and writing is done by DocumentFormat.OpenXml (Docx.cs).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using W = DocumentFormat.OpenXml.Wordprocessing;

namespace Aspose.Words
{
    public enum NodeType
    {
        Any, Document, Section, Body, HeaderFooter, Table, Row, Cell, Paragraph, BookmarkStart, BookmarkEnd,
        Comment, CommentRangeStart, CommentRangeEnd, Run, FieldStart, FieldSeparator, FieldEnd, Shape, SmartTag, Special
    }

    public enum VisitorAction { Continue, SkipThisNode, Stop }

    public abstract class Node
    {
        internal CompositeNode parent;
        internal DocumentBase doc;

        protected Node(DocumentBase doc) { this.doc = doc; }

        public abstract NodeType NodeType { get; }
        public virtual DocumentBase Document => doc;
        public CompositeNode ParentNode => parent;
        /// <summary>Whether the node holds child nodes (only a composite node can).</summary>
        public bool HasChildNodes => this is CompositeNode c && c.children.Count > 0;

        public Node NextSibling
        {
            get
            {
                if (parent == null) return null;
                int i = parent.children.IndexOf(this);
                return i >= 0 && i + 1 < parent.children.Count ? parent.children[i + 1] : null;
            }
        }

        public Node PreviousSibling
        {
            get
            {
                if (parent == null) return null;
                int i = parent.children.IndexOf(this);
                return i > 0 ? parent.children[i - 1] : null;
            }
        }

        public Range Range => new Range(this);

        public void Remove() { parent?.RemoveChild(this); }

        public Node Clone(bool isCloneChildren)
        {
            var n = CloneSelf();
            n.doc = doc;
            if (isCloneChildren && this is CompositeNode c && n is CompositeNode nc)
                foreach (var ch in c.children) nc.AppendChild(ch.Clone(true));
            return n;
        }

        /// <summary>Copy of this node without parent and children.</summary>
        internal abstract Node CloneSelf();

        public Node NextPreOrder(Node rootNode)
        {
            if (this is CompositeNode c && c.children.Count > 0) return c.children[0];
            Node n = this;
            while (n != null && n != rootNode)
            {
                var s = n.NextSibling;
                if (s != null) return s;
                n = n.parent;
            }
            return null;
        }

        public Node PreviousPreOrder(Node rootNode)
        {
            if (this == rootNode) return null;
            var p = PreviousSibling;
            if (p == null) return parent;
            while (p is CompositeNode pc && pc.children.Count > 0) p = pc.children[pc.children.Count - 1];
            return p;
        }

        public CompositeNode GetAncestor(NodeType ancestorType)
        {
            var p = parent;
            while (p != null && p.NodeType != ancestorType) p = p.parent;
            return p;
        }

        public CompositeNode GetAncestor(Type ancestorType)
        {
            var p = parent;
            while (p != null && !ancestorType.IsInstanceOfType(p)) p = p.parent;
            return p;
        }

        public virtual string GetText() => "";

        public override string ToString() => GetText();

        /// <summary>
        /// Returns true without calling the visitor, so bookmark and comment range nodes are passed
        /// over in a walk; in Aspose.Words these call their own visit methods, such as
        /// VisitBookmarkStart.
        /// </summary>
        public virtual bool Accept(DocumentVisitor visitor) => true;

        internal bool IsUnder(Node root)
        {
            for (Node n = this; n != null; n = n.parent) if (n == root) return true;
            return false;
        }
    }

    public abstract class CompositeNode : Node, IEnumerable
    {
        internal readonly List<Node> children = new List<Node>();

        protected CompositeNode(DocumentBase doc) : base(doc) { }

        public NodeCollection ChildNodes => new NodeCollection(this, NodeType.Any, false);
        public Node FirstChild => children.Count > 0 ? children[0] : null;
        public Node LastChild => children.Count > 0 ? children[children.Count - 1] : null;
        // HasChildNodes: on Node (a leaf node has none).
        public int Count => children.Count;

        internal virtual bool CanHold(Node n) => true;

        /// <summary>
        /// Accepts any node type under any composite node, since CanHold is never consulted, and
        /// silently moves a node of another document over by rehoming it; Aspose.Words throws in
        /// both cases, refusing a node that is not allowed at that place and one created by another
        /// document unless it was brought in with ImportNode.
        /// </summary>
        private Node Adopt(Node n)
        {
            if (n == null) throw new ArgumentNullException(nameof(n));
            if (n == this || IsUnder(n)) throw new ArgumentException("A node cannot be inserted under itself.");
            n.parent?.children.Remove(n);
            n.parent = this;
            var d = Document;
            if (d != null && n.doc != d) Rehome(n, d);
            return n;
        }

        internal static void Rehome(Node n, DocumentBase d)
        {
            n.doc = d;
            if (n is CompositeNode c) foreach (var ch in c.children) Rehome(ch, d);
        }

        public Node AppendChild(Node newChild)
        {
            Adopt(newChild);
            children.Add(newChild);
            return newChild;
        }

        public Node PrependChild(Node newChild)
        {
            Adopt(newChild);
            children.Insert(0, newChild);
            return newChild;
        }

        public Node InsertAfter(Node newChild, Node refChild)
        {
            if (refChild == null) return PrependChild(newChild);
            if (refChild.parent != this) throw new ArgumentException("The reference node is not a child of this node.");
            if (newChild == refChild) return newChild;
            Adopt(newChild);
            children.Insert(children.IndexOf(refChild) + 1, newChild);
            return newChild;
        }

        public Node InsertBefore(Node newChild, Node refChild)
        {
            if (refChild == null) return AppendChild(newChild);
            if (refChild.parent != this) throw new ArgumentException("The reference node is not a child of this node.");
            if (newChild == refChild) return newChild;
            Adopt(newChild);
            children.Insert(children.IndexOf(refChild), newChild);
            return newChild;
        }

        public Node RemoveChild(Node oldChild)
        {
            if (oldChild == null || oldChild.parent != this) throw new ArgumentException("The node is not a child of this node.");
            children.Remove(oldChild);
            oldChild.parent = null;
            return oldChild;
        }

        public void RemoveAllChildren()
        {
            foreach (var c in children) c.parent = null;
            children.Clear();
        }

        public NodeCollection GetChildNodes(NodeType nodeType, bool isDeep) => new NodeCollection(this, nodeType, isDeep);

        public Node GetChild(NodeType nodeType, int index, bool isDeep)
        {
            var list = new NodeCollection(this, nodeType, isDeep);
            if (index < 0) index += list.Count;
            return index >= 0 && index < list.Count ? list[index] : null;
        }

        internal IEnumerable<Node> Descendants()
        {
            foreach (var c in children)
            {
                yield return c;
                if (c is CompositeNode cc) foreach (var d in cc.Descendants()) yield return d;
            }
        }

        public IEnumerator GetEnumerator() => children.ToList().GetEnumerator();

        public override string GetText()
        {
            var sb = new StringBuilder();
            foreach (var c in children) sb.Append(c.GetText());
            return sb.ToString();
        }

        protected bool AcceptChildren(DocumentVisitor v)
        {
            foreach (var c in children.ToList())
                if (!c.Accept(v)) return false;
            return true;
        }

        public override bool Accept(DocumentVisitor visitor) => AcceptChildren(visitor);
    }

    /// <summary>A live view on the children (or all descendants) of a node, optionally of one type.</summary>
    public class NodeCollection : IEnumerable<Node>
    {
        private readonly CompositeNode owner;
        private readonly NodeType type;
        private readonly bool deep;

        internal NodeCollection(CompositeNode owner, NodeType type, bool deep)
        {
            this.owner = owner; this.type = type; this.deep = deep;
        }

        internal List<Node> Items()
        {
            IEnumerable<Node> src = deep ? owner.Descendants() : owner.children;
            return (type == NodeType.Any ? src : src.Where(n => n.NodeType == type)).ToList();
        }

        public int Count => Items().Count;

        public Node this[int index]
        {
            get
            {
                var l = Items();
                if (index < 0) index += l.Count;
                return index >= 0 && index < l.Count ? l[index] : null;
            }
        }

        public void Add(Node node) => owner.AppendChild(node);
        public void Insert(int index, Node node)
        {
            var l = Items();
            if (index >= l.Count) owner.AppendChild(node);
            else l[index].parent.InsertBefore(node, l[index]);
        }
        public void Remove(Node node) => node.Remove();
        public void RemoveAt(int index) => this[index]?.Remove();
        public void Clear() { foreach (var n in Items()) n.Remove(); }
        public bool Contains(Node node) => Items().Contains(node);
        public int IndexOf(Node node) => Items().IndexOf(node);
        public Node[] ToArray() => Items().ToArray();
        public IEnumerator<Node> GetEnumerator() => Items().GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    /// <summary>A typed view (paragraphs, runs, sections, tables, rows, cells).</summary>
    public class TypedNodeCollection<T> : NodeCollection where T : Node
    {
        internal TypedNodeCollection(CompositeNode owner, NodeType type, bool deep) : base(owner, type, deep) { }
        public new T this[int index] => (T)base[index];
        public new T[] ToArray() => Items().Cast<T>().ToArray();
        public new IEnumerator<T> GetEnumerator() => Items().Cast<T>().GetEnumerator();
        public T First => (T)base[0];
        public T Last => (T)base[-1];
    }

    public class ParagraphCollection : TypedNodeCollection<Paragraph>
    {
        internal ParagraphCollection(CompositeNode owner) : base(owner, NodeType.Paragraph, false) { }
    }

    public class RunCollection : TypedNodeCollection<Run>
    {
        internal RunCollection(CompositeNode owner) : base(owner, NodeType.Run, false) { }
    }

    public class SectionCollection : TypedNodeCollection<Section>
    {
        internal SectionCollection(CompositeNode owner) : base(owner, NodeType.Section, false) { }
    }

    public abstract class DocumentBase : CompositeNode
    {
        internal StyleCollection styles;
        protected DocumentBase() : base(null) { }
        public override DocumentBase Document => this;
        public StyleCollection Styles => styles;
    }

    /// <summary>Body of a section, header/footer or similar: a story of paragraphs and tables.</summary>
    public abstract class Story : CompositeNode
    {
        protected Story(DocumentBase doc) : base(doc) { }
        public ParagraphCollection Paragraphs => new ParagraphCollection(this);
        public Tables.TableCollection Tables => new Tables.TableCollection(this);
        public Paragraph FirstParagraph => (Paragraph)GetChild(NodeType.Paragraph, 0, false);
        public Paragraph LastParagraph => (Paragraph)GetChild(NodeType.Paragraph, -1, false);

        public Paragraph AppendParagraph(string text)
        {
            var p = new Paragraph(Document);
            if (LastParagraph != null && LastParagraph.pPr != null) p.pPr = (W.ParagraphProperties)LastParagraph.pPr.CloneNode(true);
            if (!string.IsNullOrEmpty(text)) p.AppendChild(new Run(Document, text));
            AppendChild(p);
            return p;
        }

        public void EnsureMinimum()
        {
            if (LastChild == null || LastChild.NodeType != NodeType.Paragraph) AppendChild(new Paragraph(Document));
        }
    }

    public class Body : Story
    {
        public Body(DocumentBase doc) : base(doc) { }
        public override NodeType NodeType => NodeType.Body;
        internal override Node CloneSelf() => new Body(doc);
        public override bool Accept(DocumentVisitor v)
        {
            if (v.VisitBodyStart(this) == VisitorAction.Stop) return false;
            if (!AcceptChildren(v)) return false;
            return v.VisitBodyEnd(this) != VisitorAction.Stop;
        }
    }

    public enum HeaderFooterType { HeaderEven, HeaderPrimary, FooterEven, FooterPrimary, HeaderFirst, FooterFirst }

    /// <summary>A header or footer of a section (read from and written to its own part of the package).</summary>
    public class HeaderFooter : Story
    {
        public HeaderFooter(DocumentBase doc, HeaderFooterType headerFooterType) : base(doc) { HeaderFooterType = headerFooterType; }
        public override NodeType NodeType => NodeType.HeaderFooter;
        public HeaderFooterType HeaderFooterType { get; }
        public bool IsHeader => HeaderFooterType == HeaderFooterType.HeaderPrimary || HeaderFooterType == HeaderFooterType.HeaderFirst || HeaderFooterType == HeaderFooterType.HeaderEven;
        internal override Node CloneSelf() => new HeaderFooter(doc, HeaderFooterType);
        // Header and footer text is not part of the section's body text.
        public override string GetText() => base.GetText();
    }

    public class Section : CompositeNode
    {
        internal W.SectionProperties sectPr;

        public Section(DocumentBase doc) : base(doc) { }
        public override NodeType NodeType => NodeType.Section;

        public Body Body => (Body)children.FirstOrDefault(c => c is Body);
        /// <summary>
        /// A plain array built anew on each read, unlike the HeaderFooterCollection of
        /// Aspose.Words, which can also be indexed by HeaderFooterType; here callers must search
        /// the array for the type they want.
        /// </summary>
        public HeaderFooter[] HeadersFooters => children.OfType<HeaderFooter>().ToArray();
        public PageSetup PageSetup => new PageSetup(this);

        internal override Node CloneSelf() => new Section(doc) { sectPr = (W.SectionProperties)sectPr?.CloneNode(true) };

        public void EnsureMinimum()
        {
            if (Body == null) AppendChild(new Body(Document));
            Body.EnsureMinimum();
        }

        public void AppendContent(Section sourceSection)
        {
            if (sourceSection == null) throw new ArgumentNullException(nameof(sourceSection));
            if (sourceSection == this) throw new ArgumentException("A section cannot append itself.");
            EnsureMinimum();
            foreach (var n in sourceSection.Body.children.ToList()) Body.AppendChild(n.Clone(true));
        }


        public override string GetText() => Body?.GetText() ?? "";

        public override bool Accept(DocumentVisitor v)
        {
            if (v.VisitSectionStart(this) == VisitorAction.Stop) return false;
            if (!AcceptChildren(v)) return false;
            return v.VisitSectionEnd(this) != VisitorAction.Stop;
        }
    }

    public class Paragraph : CompositeNode
    {
        internal W.ParagraphProperties pPr;

        public Paragraph(DocumentBase doc) : base(doc) { }
        public override NodeType NodeType => NodeType.Paragraph;

        public ParagraphFormat ParagraphFormat => new ParagraphFormat(this);
        public RunCollection Runs => new RunCollection(this);

        public bool IsEndOfSection => parent is Body && parent.LastChild == this && parent.parent is Section;
        public bool IsEndOfCell => parent is Tables.Cell && parent.LastChild == this;

        internal override Node CloneSelf() => new Paragraph(doc) { pPr = (W.ParagraphProperties)pPr?.CloneNode(true) };

        public override string GetText()
        {
            var s = base.GetText();
            return s + (IsEndOfCell ? "\a" : "\r");
        }

        public override bool Accept(DocumentVisitor v)
        {
            if (v.VisitParagraphStart(this) == VisitorAction.Stop) return false;
            if (!AcceptChildren(v)) return false;
            return v.VisitParagraphEnd(this) != VisitorAction.Stop;
        }
    }

    public class Run : Node
    {
        internal W.RunProperties rPr;
        private string text = "";

        public Run(DocumentBase doc) : base(doc) { }
        public Run(DocumentBase doc, string text) : base(doc) { this.text = text ?? ""; }

        public override NodeType NodeType => NodeType.Run;
        public string Text { get => text; set => text = value ?? ""; }
        public Font Font => new Font(this);

        internal override Node CloneSelf() => new Run(doc, text) { rPr = (W.RunProperties)rPr?.CloneNode(true) };
        public override string GetText() => text;

        public override bool Accept(DocumentVisitor v) => v.VisitRun(this) != VisitorAction.Stop;
    }

    /// <summary>Content kept as it was read (elements this stand-in does not model); written back unchanged.</summary>
    internal class RawNode : Node
    {
        internal DocumentFormat.OpenXml.OpenXmlElement Element;
        internal Dictionary<string, Docx.ImagePartData> Images;
        internal string Text = "";
        internal bool Block;
        public RawNode(DocumentBase doc) : base(doc) { }
        public override NodeType NodeType => NodeType.Special;
        internal override Node CloneSelf() => new RawNode(doc) { Element = Element?.CloneNode(true), Images = Images, Text = Text, Block = Block };
        public override string GetText() => Text;
    }

    public class BookmarkStart : Node
    {
        public BookmarkStart(DocumentBase doc, string name) : base(doc) { Name = name; }
        public override NodeType NodeType => NodeType.BookmarkStart;
        public string Name { get; set; }
        public Bookmark Bookmark => new Bookmark(this);
        internal override Node CloneSelf() => new BookmarkStart(doc, Name);
    }

    public class BookmarkEnd : Node
    {
        public BookmarkEnd(DocumentBase doc, string name) : base(doc) { Name = name; }
        public override NodeType NodeType => NodeType.BookmarkEnd;
        public string Name { get; set; }
        internal override Node CloneSelf() => new BookmarkEnd(doc, Name);
    }

    public class Bookmark
    {
        private readonly BookmarkStart start;
        internal Bookmark(BookmarkStart start) { this.start = start; }
        public string Name { get => start.Name; set => start.Name = value; }
        public BookmarkStart BookmarkStart => start;
        public BookmarkEnd BookmarkEnd =>
            (start.Document ?? (Node)start).Let(d => (d as CompositeNode)?.Descendants().OfType<BookmarkEnd>().FirstOrDefault(e => e.Name == start.Name));
        public string Text
        {
            get
            {
                var root = start.Document as CompositeNode;
                if (root == null) return "";
                var sb = new StringBuilder();
                bool on = false;
                foreach (var n in root.Descendants())
                {
                    if (n == start) { on = true; continue; }
                    if (n is BookmarkEnd be && be.Name == start.Name) break;
                    if (on && !(n is CompositeNode)) sb.Append(n.GetText());
                    if (on && n is Paragraph) { }
                }
                return sb.ToString();
            }
        }
        public void Remove()
        {
            var e = BookmarkEnd;
            start.Remove();
            e?.Remove();
        }
    }

    public class BookmarkCollection : IEnumerable<Bookmark>
    {
        private readonly Node owner;
        internal BookmarkCollection(Node owner) { this.owner = owner; }
        private List<Bookmark> Items() =>
            owner is CompositeNode c ? c.Descendants().OfType<BookmarkStart>().Select(b => b.Bookmark).ToList() : new List<Bookmark>();
        public int Count => Items().Count;
        public Bookmark this[int index] => Items()[index];
        public Bookmark this[string name] => Items().FirstOrDefault(b => string.Equals(b.Name, name, StringComparison.OrdinalIgnoreCase));
        public IEnumerator<Bookmark> GetEnumerator() => Items().GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class Comment : CompositeNode
    {
        private static int nextId;
        public Comment(DocumentBase doc) : base(doc) { Id = System.Threading.Interlocked.Increment(ref nextId); }
        public Comment(DocumentBase doc, string author, string initial, DateTime dateTime) : this(doc)
        {
            Author = author; Initial = initial; DateTime = dateTime;
        }
        public override NodeType NodeType => NodeType.Comment;
        public int Id { get; internal set; }
        public string Author { get; set; } = "";
        public string Initial { get; set; } = "";
        public DateTime DateTime { get; set; } = DateTime.Now;
        public ParagraphCollection Paragraphs => new ParagraphCollection(this);
        public Paragraph FirstParagraph => (Paragraph)GetChild(NodeType.Paragraph, 0, false);
        // A comment's text is not part of the text around it.
        public override string GetText() => "";
        internal string CommentText => base.GetText();
        internal override Node CloneSelf() => new Comment(doc) { Author = Author, Initial = Initial, DateTime = DateTime };
    }

    /// <summary>Where the text a comment speaks of begins.</summary>
    public class CommentRangeStart : Node
    {
        public CommentRangeStart(DocumentBase doc, int id) : base(doc) { Id = id; }
        public override NodeType NodeType => NodeType.CommentRangeStart;
        public int Id { get; set; }
        internal override Node CloneSelf() => new CommentRangeStart(doc, Id);
    }

    /// <summary>Where the text a comment speaks of ends.</summary>
    public class CommentRangeEnd : Node
    {
        public CommentRangeEnd(DocumentBase doc, int id) : base(doc) { Id = id; }
        public override NodeType NodeType => NodeType.CommentRangeEnd;
        public int Id { get; set; }
        internal override Node CloneSelf() => new CommentRangeEnd(doc, Id);
    }

    internal static class Ext
    {
        public static TR Let<T, TR>(this T v, Func<T, TR> f) => f(v);
    }
}
