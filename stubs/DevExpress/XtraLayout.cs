// Plain replacement of the DevExpress layout control the add-in uses, built on Windows Forms.
// The controls stay where the designer puts them; the layout items decide which controls are shown
// (Visibility, the selected tab page) and the layout control draws each item's caption beside its
// control, a frame with caption around each group and clickable tab headers for tabbed groups.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraLayout.Utils;

namespace DevExpress.XtraLayout.Utils
{
    /// <summary>
    /// DevExpress also has OnlyInCustomization and OnlyInRuntime; only Always and Never exist here.
    /// </summary>
    public enum LayoutVisibility
    {
        Always,
        Never
    }

    /// <summary>Inner spacing of a layout item (kept, not used for placing).</summary>
    public struct Padding
    {
        public Padding(int left, int right, int top, int bottom)
            : this()
        {
            Left = left;
            Right = right;
            Top = top;
            Bottom = bottom;
        }

        public int Left { get; set; }

        public int Right { get; set; }

        public int Top { get; set; }

        public int Bottom { get; set; }
    }
}

namespace DevExpress.XtraLayout
{
    public enum SizeConstraintsType
    {
        Default,
        Custom
    }

    public class OptionsFocus
    {
        /// <summary>
        /// Kept, not used: the tab order of the controls stays as the designer sets it. In
        /// DevExpress, with this option on, tabbing follows the layout.
        /// </summary>
        public bool EnableAutoTabOrder { get; set; }
    }

    /// <summary>Hosts the controls of a form and shows or hides them by the layout items under Root.
    /// A control in Controls that no item under Root holds is hidden.</summary>
    public class LayoutControl : Control, ISupportInitialize
    {
        private const int TabHeaderHeight = 20;
        private LayoutControlGroup root;
        private bool initializing;
        private readonly List<TabHeader> tabHeaders = new List<TabHeader>();

        public LayoutControl()
        {
            OptionsFocus = new OptionsFocus();
            TabStop = false;
            SetStyle(ControlStyles.Selectable, false);
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint, true);
        }

        public OptionsFocus OptionsFocus { get; private set; }

        public LayoutControlGroup Root
        {
            get { return root; }
            set
            {
                if (root != null) root.OwnerControl = null;
                root = value;
                if (root != null) root.OwnerControl = this;
                UpdateItems();
            }
        }

        public void BeginInit()
        {
            initializing = true;
        }

        public void EndInit()
        {
            initializing = false;
            UpdateItems();
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            UpdateItems();
        }

        /// <summary>Shows the controls of the items that are shown and hides every other control.</summary>
        internal void UpdateItems()
        {
            if (!initializing && root != null)
            {
                var shown = new Dictionary<Control, bool>();
                foreach (var item in AllItems(root).OfType<LayoutControlItem>())
                {
                    if (item.Control == null) continue;
                    bool before;
                    shown.TryGetValue(item.Control, out before);
                    shown[item.Control] = before || item.Visible;
                }
                foreach (Control control in Controls)
                {
                    bool show;
                    shown.TryGetValue(control, out show);
                    control.Visible = show;
                }
            }
            Invalidate();
        }

        private static IEnumerable<BaseLayoutItem> AllItems(BaseLayoutItem item)
        {
            yield return item;
            foreach (var child in item.Children)
                foreach (var descendant in AllItems(child))
                    yield return descendant;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            tabHeaders.Clear();
            if (root != null) PaintItem(e.Graphics, root);
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            foreach (var header in tabHeaders)
            {
                if (header.Bounds.Contains(e.Location))
                {
                    header.Group.SelectedTabPage = header.Page;
                    return;
                }
            }
        }

        private void PaintItem(Graphics g, BaseLayoutItem item)
        {
            if (item.Visibility == LayoutVisibility.Never) return;

            var controlItem = item as LayoutControlItem;
            if (controlItem != null)
            {
                if (controlItem.Control != null && controlItem.Visible && HasCaption(controlItem))
                    TextRenderer.DrawText(g, controlItem.Text, Font, CaptionBounds(controlItem), ForeColor,
                        TextFormatFlags.Left | TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | TextFormatFlags.EndEllipsis);
                return;
            }

            var tabbed = item as TabbedControlGroup;
            if (tabbed != null)
            {
                var bounds = ItemBounds(tabbed);
                if (bounds.IsEmpty) return;
                int x = bounds.Left;
                var selected = tabbed.SelectedTabPage;
                foreach (var page in tabbed.TabPages.Where(p => p.Visibility != LayoutVisibility.Never))
                {
                    int width = TextRenderer.MeasureText(page.Text ?? string.Empty, Font).Width + 16;
                    var header = new Rectangle(x, bounds.Top, width, TabHeaderHeight);
                    if (page == selected) g.FillRectangle(SystemBrushes.ControlLightLight, header);
                    g.DrawRectangle(SystemPens.ControlDark, header);
                    TextRenderer.DrawText(g, page.Text, Font, header, ForeColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine);
                    tabHeaders.Add(new TabHeader { Bounds = header, Group = tabbed, Page = page });
                    x += width;
                }
                g.DrawRectangle(SystemPens.ControlDark, Rectangle.FromLTRB(bounds.Left, bounds.Top + TabHeaderHeight, bounds.Right - 1, bounds.Bottom - 1));
                if (selected != null) PaintItem(g, selected);
                return;
            }

            var group = item as LayoutControlGroup;
            if (group != null)
            {
                if (HasFrame(group))
                {
                    var bounds = ItemBounds(group);
                    if (!bounds.IsEmpty)
                    {
                        g.DrawRectangle(SystemPens.ControlDark, bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1);
                        if (group.TextVisible && !string.IsNullOrEmpty(group.Text))
                            TextRenderer.DrawText(g, group.Text, Font, new Rectangle(bounds.X + 4, bounds.Y + 2, bounds.Width - 8, Font.Height), ForeColor,
                                TextFormatFlags.Left | TextFormatFlags.SingleLine | TextFormatFlags.EndEllipsis);
                    }
                }
                foreach (var child in group.Items) PaintItem(g, child);
            }
        }

        private bool HasFrame(LayoutControlGroup group)
        {
            return group != root && !(group.Parent is TabbedControlGroup) && group.GroupBordersVisible;
        }

        private static bool HasCaption(LayoutControlItem item)
        {
            return item.TextVisible && !string.IsNullOrEmpty(item.Text);
        }

        private Rectangle CaptionBounds(LayoutControlItem item)
        {
            var control = item.Control.Bounds;
            int width = Math.Max(item.TextSize.Width, TextRenderer.MeasureText(item.Text, Font).Width);
            return new Rectangle(control.Left - item.TextToControlDistance - width, control.Top, width, control.Height);
        }

        /// <summary>Where an item is drawn, worked out from the controls it holds.</summary>
        private Rectangle ItemBounds(BaseLayoutItem item)
        {
            var controlItem = item as LayoutControlItem;
            if (controlItem != null)
            {
                if (controlItem.Control == null) return Rectangle.Empty;
                var bounds = controlItem.Control.Bounds;
                return HasCaption(controlItem) ? Rectangle.Union(bounds, CaptionBounds(controlItem)) : bounds;
            }

            var union = Rectangle.Empty;
            foreach (var child in item.Children.Where(c => c.Visibility != LayoutVisibility.Never))
            {
                var bounds = ItemBounds(child);
                if (bounds.IsEmpty) continue;
                union = union.IsEmpty ? bounds : Rectangle.Union(union, bounds);
            }
            if (union.IsEmpty) return union;

            if (item is TabbedControlGroup)
                return Rectangle.FromLTRB(union.Left - 3, union.Top - TabHeaderHeight - 3, union.Right + 3, union.Bottom + 3);
            var group = item as LayoutControlGroup;
            if (group != null && HasFrame(group))
            {
                int top = group.TextVisible && !string.IsNullOrEmpty(group.Text) ? Font.Height + 6 : 4;
                return Rectangle.FromLTRB(union.Left - 4, union.Top - top, union.Right + 4, union.Bottom + 4);
            }
            return union;
        }

        private class TabHeader
        {
            public Rectangle Bounds;
            public TabbedControlGroup Group;
            public LayoutControlGroup Page;
        }
    }

    /// <summary>Common part of the layout items. Location and Size are the designer's, kept as given.</summary>
    public abstract class BaseLayoutItem : ISupportInitialize
    {
        private string text;
        private bool textVisible = true;
        private LayoutVisibility visibility = LayoutVisibility.Always;

        internal BaseLayoutItem Parent { get; set; }

        internal virtual IEnumerable<BaseLayoutItem> Children
        {
            get { return Enumerable.Empty<BaseLayoutItem>(); }
        }

        public string Name { get; set; }

        /// <summary>
        /// Kept only. There is no runtime customization form or context menu here, unlike the
        /// DevExpress layout control, which lists items by this text in its customization form.
        /// </summary>
        public string CustomizationFormText { get; set; }

        public Point Location { get; set; }

        public Size Size { get; set; }

        public Size TextSize { get; set; }

        /// <summary>
        /// Kept but ignored: captions are always drawn to the left of the control, while DevExpress
        /// can also place them above, below or to the right.
        /// </summary>
        public Locations TextLocation { get; set; }

        public DevExpress.XtraLayout.Utils.Padding Padding { get; set; }

        public string Text
        {
            get { return text; }
            set { text = value; Invalidate(); }
        }

        public bool TextVisible
        {
            get { return textVisible; }
            set { textVisible = value; Invalidate(); }
        }

        public LayoutVisibility Visibility
        {
            get { return visibility; }
            set
            {
                if (visibility == value) return;
                visibility = value;
                var owner = Owner;
                if (owner != null) owner.UpdateItems();
            }
        }

        /// <summary>True when the item is shown: it and its groups are not Never, each tab page on the
        /// way up is the selected one, and the top group is the Root of a layout control.</summary>
        public bool Visible
        {
            get
            {
                BaseLayoutItem item = this;
                while (true)
                {
                    if (item.Visibility == LayoutVisibility.Never) return false;
                    var parent = item.Parent;
                    if (parent == null)
                    {
                        var group = item as LayoutControlGroup;
                        return group != null && group.OwnerControl != null;
                    }
                    var tabbed = parent as TabbedControlGroup;
                    if (tabbed != null && tabbed.SelectedTabPage != item) return false;
                    item = parent;
                }
            }
        }

        internal LayoutControl Owner
        {
            get
            {
                BaseLayoutItem item = this;
                while (item.Parent != null) item = item.Parent;
                var group = item as LayoutControlGroup;
                return group == null ? null : group.OwnerControl;
            }
        }

        internal void Changed()
        {
            var owner = Owner;
            if (owner != null) owner.UpdateItems();
        }

        private void Invalidate()
        {
            var owner = Owner;
            if (owner != null) owner.Invalidate();
        }

        public void BeginInit() { }

        public void EndInit() { }
    }

    /// <summary>Holds one control and shows its Text beside it.</summary>
    public class LayoutControlItem : BaseLayoutItem
    {
        private Control control;

        public LayoutControlItem()
        {
            TextToControlDistance = 5;
        }

        public Control Control
        {
            get { return control; }
            set { control = value; Changed(); }
        }

        /// <summary>
        /// MaxSize, MinSize and SizeConstraintsType are kept only, since nothing here resizes
        /// controls. DevExpress uses them to limit an item's size as the form is resized.
        /// </summary>
        public Size MaxSize { get; set; }

        public Size MinSize { get; set; }

        public SizeConstraintsType SizeConstraintsType { get; set; }

        public int TextToControlDistance { get; set; }
    }

    public class EmptySpaceItem : BaseLayoutItem
    {
    }

    /// <summary>
    /// Nothing is drawn for a splitter here and it cannot be dragged, unlike the DevExpress
    /// splitter item, which lets the user resize the items beside it.
    /// </summary>
    public class SplitterItem : BaseLayoutItem
    {
        public bool AllowHotTrack { get; set; }
    }

    /// <summary>The items of a group; adding one makes the group its parent.</summary>
    public class LayoutItemCollection<T> : Collection<T> where T : BaseLayoutItem
    {
        private readonly BaseLayoutItem owner;

        internal LayoutItemCollection(BaseLayoutItem owner)
        {
            this.owner = owner;
        }

        public void AddRange(BaseLayoutItem[] items)
        {
            foreach (var item in items.OfType<T>()) Items.Add(Adopt(item));
            owner.Changed();
        }

        protected override void InsertItem(int index, T item)
        {
            base.InsertItem(index, Adopt(item));
            owner.Changed();
        }

        protected override void SetItem(int index, T item)
        {
            this[index].Parent = null;
            base.SetItem(index, Adopt(item));
            owner.Changed();
        }

        protected override void RemoveItem(int index)
        {
            this[index].Parent = null;
            base.RemoveItem(index);
            owner.Changed();
        }

        protected override void ClearItems()
        {
            foreach (var item in this) item.Parent = null;
            base.ClearItems();
            owner.Changed();
        }

        private T Adopt(T item)
        {
            item.Parent = owner;
            return item;
        }
    }

    /// <summary>A group of items, drawn with a frame and its Text as caption (the root group and tab
    /// pages have no frame).</summary>
    public class LayoutControlGroup : BaseLayoutItem
    {
        public LayoutControlGroup()
        {
            Items = new LayoutItemCollection<BaseLayoutItem>(this);
            GroupBordersVisible = true;
        }

        internal LayoutControl OwnerControl { get; set; }

        internal override IEnumerable<BaseLayoutItem> Children
        {
            get { return Items; }
        }

        public LayoutItemCollection<BaseLayoutItem> Items { get; private set; }

        public bool GroupBordersVisible { get; set; }

        public DefaultBoolean EnableIndentsWithoutBorders { get; set; }

        public GroupElementLocation ExpandButtonLocation { get; set; }

        /// <summary>
        /// No expand button is drawn and groups never collapse here, whatever the expand settings
        /// hold. DevExpress draws the button and collapses the group when it is used.
        /// </summary>
        public bool ExpandButtonVisible { get; set; }

        public bool ExpandOnDoubleClick { get; set; }

        public DevExpress.XtraLayout.Utils.Padding Spacing { get; set; }
    }

    /// <summary>A group of tab pages; only the selected page's items are shown.</summary>
    public class TabbedControlGroup : BaseLayoutItem
    {
        private LayoutControlGroup selectedPage;
        private int selectedIndex;

        public TabbedControlGroup()
        {
            TabPages = new LayoutItemCollection<LayoutControlGroup>(this);
        }

        internal override IEnumerable<BaseLayoutItem> Children
        {
            get { return TabPages; }
        }

        public LayoutItemCollection<LayoutControlGroup> TabPages { get; private set; }

        /// <summary>The selected page; when the page set is not among TabPages, the page at
        /// SelectedTabPageIndex, else the first page.</summary>
        public LayoutControlGroup SelectedTabPage
        {
            get
            {
                if (selectedPage != null && TabPages.Contains(selectedPage)) return selectedPage;
                if (selectedIndex >= 0 && selectedIndex < TabPages.Count) return TabPages[selectedIndex];
                return TabPages.Count > 0 ? TabPages[0] : null;
            }
            set
            {
                selectedPage = value;
                int index = TabPages.IndexOf(value);
                if (index >= 0) selectedIndex = index;
                Changed();
            }
        }

        public int SelectedTabPageIndex
        {
            get { return TabPages.IndexOf(SelectedTabPage); }
            set
            {
                selectedIndex = value;
                selectedPage = value >= 0 && value < TabPages.Count ? TabPages[value] : null;
                Changed();
            }
        }
    }
}
