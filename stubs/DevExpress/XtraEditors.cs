// Plain replacement of the DevExpress editors the add-in uses (XtraForm, XtraMessageBox, TextEdit, ComboBoxEdit,
// ImageComboBoxEdit, CheckEdit, SimpleButton), built on Windows Forms: each editor hosts a standard control.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    /// <summary>A plain Windows Forms form.</summary>
    public class XtraForm : Form
    {
    }

    /// <summary>Shows message boxes through the Windows Forms MessageBox.</summary>
    public static class XtraMessageBox
    {
        public static DialogResult Show(string text)
        {
            // Uses the standard Windows Forms message box, unlike XtraMessageBox in DevExpress,
            // which shows its own skinned dialog.
            return MessageBox.Show(text);
        }

        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon)
        {
            return MessageBox.Show(text, caption, buttons, icon);
        }
    }

    /// <summary>Common base of the editors: a container around one standard control, holding the
    /// edited value in EditValue and raising EditValueChanged when it changes.</summary>
    public abstract class BaseEdit : UserControl
    {
        private object editValue;
        private string errorText = string.Empty;

        public event EventHandler EditValueChanged;

        public object EditValue
        {
            get { return editValue; }
            set
            {
                if (Equals(editValue, value)) return;
                editValue = value;
                ShowEditValue();
                OnEditValueChanged(EventArgs.Empty);
            }
        }

        /// <summary>Kept for the designer (the layout control is passed here); no effect.</summary>
        public object StyleController { get; set; }

        /// <summary>
        /// SuperTip and ToolTip are only stored here, so no tip appears on hover, unlike the
        /// DevExpress editors, which show them as tooltips.
        /// </summary>
        public SuperToolTip SuperTip { get; set; }

        public string ToolTip { get; set; }

        /// <summary>
        /// Marks an error with a red frame one pixel wide, made from the padding and the red back
        /// colour around the docked control. DevExpress instead shows an error icon beside the
        /// editor with the text as its hint. This property is also internal here, while the library
        /// exposes ErrorText publicly.
        /// </summary>
        internal string ErrorText
        {
            get { return errorText; }
            set
            {
                errorText = value ?? string.Empty;
                bool hasError = errorText.Length > 0;
                Padding = new Padding(hasError ? 1 : 0);
                if (hasError) BackColor = Color.Red;
                else ResetBackColor();
            }
        }

        /// <summary>Puts the editor control inside this one and passes its key events on.</summary>
        protected void HostEditor(Control editor)
        {
            editor.Dock = DockStyle.Fill;
            editor.KeyDown += (s, e) => OnKeyDown(e);
            editor.KeyUp += (s, e) => OnKeyUp(e);
            editor.KeyPress += (s, e) => OnKeyPress(e);
            Controls.Add(editor);
        }

        /// <summary>Sets the value without showing it or raising events (initial values).</summary>
        protected void InitEditValue(object value)
        {
            editValue = value;
        }

        /// <summary>Takes a value entered in the hosted control.</summary>
        protected void SetEditValueFromEditor(object value)
        {
            if (Equals(editValue, value)) return;
            editValue = value;
            OnEditValueChanged(EventArgs.Empty);
        }

        /// <summary>Shows EditValue in the hosted control.</summary>
        protected abstract void ShowEditValue();

        /// <summary>True while the value is being put into the hosted control, so that its change
        /// events are not taken as input.</summary>
        protected bool Showing { get; private set; }

        protected void WhileShowing(Action show)
        {
            Showing = true;
            try
            {
                show();
            }
            finally
            {
                Showing = false;
            }
        }

        protected virtual void OnEditValueChanged(EventArgs e)
        {
            var handler = EditValueChanged;
            if (handler != null) handler(this, e);
        }
    }

    /// <summary>A text box; EditValue is the value set in code or the text typed.</summary>
    public class TextEdit : BaseEdit
    {
        private readonly TextBox box = new TextBox();

        public TextEdit()
        {
            Properties = new RepositoryItemTextEdit();
            box.TextChanged += (s, e) => { if (!Showing) SetEditValueFromEditor(box.Text); };
            HostEditor(box);
            Size = new Size(100, 20);
        }

        public RepositoryItemTextEdit Properties { get; private set; }

        public override string Text
        {
            get { return box.Text; }
            set { box.Text = value; }
        }

        public void SelectAll()
        {
            box.SelectAll();
        }

        protected override void ShowEditValue()
        {
            WhileShowing(() =>
            {
                box.Text = EditValue == null ? string.Empty : Convert.ToString(EditValue);
            });
        }
    }

    /// <summary>A combo box over Properties.Items; EditValue is the chosen item (or the typed text
    /// when the text editor is enabled). SelectedValueChanged is raised whenever EditValue changes.</summary>
    public class ComboBoxEdit : BaseEdit
    {
        private readonly ComboBox box = new ComboBox();

        public event EventHandler SelectedValueChanged;

        public ComboBoxEdit()
        {
            Properties = new RepositoryItemComboBox(this);
            box.SelectedIndexChanged += (s, e) =>
            {
                if (!Showing && box.SelectedIndex >= 0) SetEditValueFromEditor(Properties.Items[box.SelectedIndex]);
            };
            box.TextChanged += (s, e) =>
            {
                if (!Showing && box.DropDownStyle == ComboBoxStyle.DropDown && box.SelectedIndex < 0) SetEditValueFromEditor(box.Text);
            };
            HostEditor(box);
            Size = new Size(100, 20);
            ApplyProperties();
        }

        public RepositoryItemComboBox Properties { get; private set; }

        internal void ApplyProperties()
        {
            WhileShowing(() =>
            {
                box.DropDownStyle = Properties.TextEditStyle == TextEditStyles.DisableTextEditor ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown;
                box.MaxDropDownItems = Math.Min(100, Math.Max(1, Properties.DropDownRows));
                box.Items.Clear();
                foreach (var item in Properties.Items) box.Items.Add(item);
            });
            ShowEditValue();
        }

        protected override void ShowEditValue()
        {
            WhileShowing(() =>
            {
                int index = EditValue == null ? -1 : Properties.Items.IndexOf(EditValue);
                box.SelectedIndex = index;
                if (index < 0 && box.DropDownStyle == ComboBoxStyle.DropDown)
                    box.Text = EditValue == null ? string.Empty : Convert.ToString(EditValue);
            });
        }

        protected override void OnEditValueChanged(EventArgs e)
        {
            base.OnEditValueChanged(e);
            var handler = SelectedValueChanged;
            if (handler != null) handler(this, e);
        }
    }

    /// <summary>A drop-down list of ImageComboBoxItem. EditValue is the selected item's Value;
    /// SelectedIndex is the index of the first item whose Value equals EditValue (-1 if none).</summary>
    public class ImageComboBoxEdit : BaseEdit
    {
        private readonly ComboBox box = new ComboBox();
        private int lastIndex = -1;

        public event EventHandler SelectedIndexChanged;

        public ImageComboBoxEdit()
        {
            Properties = new RepositoryItemImageComboBox(this);
            box.DropDownStyle = ComboBoxStyle.DropDownList;
            box.SelectedIndexChanged += (s, e) =>
            {
                if (!Showing && box.SelectedIndex >= 0) SelectedIndex = box.SelectedIndex;
            };
            HostEditor(box);
            Size = new Size(100, 20);
        }

        public RepositoryItemImageComboBox Properties { get; private set; }

        public int SelectedIndex
        {
            get
            {
                for (int i = 0; i < Properties.Items.Count; i++)
                    if (Equals(Properties.Items[i].Value, EditValue)) return i;
                return -1;
            }
            set
            {
                EditValue = value >= 0 && value < Properties.Items.Count ? Properties.Items[value].Value : null;
            }
        }

        /// <summary>Refills the list after the items change; the value stays and no event is raised.</summary>
        internal void ApplyProperties()
        {
            WhileShowing(() =>
            {
                box.Items.Clear();
                foreach (var item in Properties.Items) box.Items.Add(item);
            });
            ShowEditValue();
            lastIndex = SelectedIndex;
        }

        protected override void ShowEditValue()
        {
            WhileShowing(() =>
            {
                box.SelectedIndex = SelectedIndex;
            });
        }

        protected override void OnEditValueChanged(EventArgs e)
        {
            base.OnEditValueChanged(e);
            int index = SelectedIndex;
            if (index == lastIndex) return;
            lastIndex = index;
            var handler = SelectedIndexChanged;
            if (handler != null) handler(this, e);
        }
    }

    /// <summary>A check box; EditValue is the Boolean Checked.</summary>
    public class CheckEdit : BaseEdit
    {
        private readonly CheckBox box = new CheckBox();

        public event EventHandler CheckedChanged;

        public event EventHandler CheckStateChanged;

        public CheckEdit()
        {
            Properties = new RepositoryItemCheckEdit(this);
            InitEditValue(false);
            box.CheckedChanged += (s, e) => { if (!Showing) EditValue = box.Checked; };
            HostEditor(box);
            Size = new Size(75, 19);
        }

        public RepositoryItemCheckEdit Properties { get; private set; }

        public bool Checked
        {
            get { return EditValue is bool && (bool)EditValue; }
            set { EditValue = value; }
        }

        internal void SetCaption(string caption)
        {
            box.Text = caption;
        }

        protected override void ShowEditValue()
        {
            WhileShowing(() =>
            {
                box.Checked = Checked;
            });
        }

        protected override void OnEditValueChanged(EventArgs e)
        {
            base.OnEditValueChanged(e);
            var handler = CheckedChanged;
            if (handler != null) handler(this, e);
            handler = CheckStateChanged;
            if (handler != null) handler(this, e);
        }
    }

    /// <summary>A Windows Forms button; the image list and tips are kept, not drawn.</summary>
    public class SimpleButton : Button
    {
        public new object ImageList { get; set; }

        public new int ImageIndex { get; set; }

        public object StyleController { get; set; }

        public SuperToolTip SuperTip { get; set; }

        public string ToolTip { get; set; }
    }
}

namespace DevExpress.XtraEditors.Controls
{
    /// <summary>
    /// Only the Combo kind is defined, where the DevExpress enum has many more (such as Ellipsis
    /// and Close). The editors here never read the Buttons collections that hold these, so no extra
    /// buttons are drawn.
    /// </summary>
    public enum ButtonPredefines
    {
        Combo
    }

    /// <summary>
    /// DevExpress also defines HideTextEditor, which does not exist here, so a combo box can only
    /// allow free text or be a list.
    /// </summary>
    public enum TextEditStyles
    {
        Standard,
        DisableTextEditor
    }

    public class EditorButton
    {
        public EditorButton(ButtonPredefines kind)
        {
            Kind = kind;
        }

        public ButtonPredefines Kind { get; private set; }
    }

    /// <summary>One entry of an ImageComboBoxEdit: the text shown, the value it stands for, the image index.</summary>
    public class ImageComboBoxItem
    {
        public ImageComboBoxItem(string description, object value, int imageIndex)
        {
            Description = description;
            Value = value;
            ImageIndex = imageIndex;
        }

        public string Description { get; set; }

        public object Value { get; set; }

        public int ImageIndex { get; set; }

        public override string ToString()
        {
            return Description ?? string.Empty;
        }
    }

    public class EditorButtonCollection : Collection<EditorButton>
    {
        public void AddRange(EditorButton[] buttons)
        {
            foreach (var button in buttons) Add(button);
        }
    }

    /// <summary>A list that tells its editor when it changes.</summary>
    public class NotifyingCollection<T> : Collection<T>
    {
        private readonly Action changed;

        internal NotifyingCollection(Action changed)
        {
            this.changed = changed;
        }

        public void AddRange(T[] items)
        {
            foreach (var item in items) Items.Add(item);
            changed();
        }

        protected override void InsertItem(int index, T item)
        {
            base.InsertItem(index, item);
            changed();
        }

        protected override void SetItem(int index, T item)
        {
            base.SetItem(index, item);
            changed();
        }

        protected override void RemoveItem(int index)
        {
            base.RemoveItem(index);
            changed();
        }

        protected override void ClearItems()
        {
            base.ClearItems();
            changed();
        }
    }
}

namespace DevExpress.XtraEditors.Repository
{
    /// <summary>Editor settings (the editors' Properties); takes part in the designer's BeginInit/EndInit.</summary>
    public class RepositoryItem : ISupportInitialize
    {
        public void BeginInit() { }

        public void EndInit() { }
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
    }

    public class RepositoryItemComboBox : RepositoryItem
    {
        private readonly ComboBoxEdit owner;
        private TextEditStyles textEditStyle = TextEditStyles.Standard;
        private int dropDownRows = 7;

        internal RepositoryItemComboBox(ComboBoxEdit owner)
        {
            this.owner = owner;
            Buttons = new EditorButtonCollection();
            Items = new NotifyingCollection<object>(owner.ApplyProperties);
        }

        public EditorButtonCollection Buttons { get; private set; }

        public NotifyingCollection<object> Items { get; private set; }

        public TextEditStyles TextEditStyle
        {
            get { return textEditStyle; }
            set { textEditStyle = value; owner.ApplyProperties(); }
        }

        public int DropDownRows
        {
            get { return dropDownRows; }
            set { dropDownRows = value; owner.ApplyProperties(); }
        }
    }

    public class RepositoryItemImageComboBox : RepositoryItem
    {
        internal RepositoryItemImageComboBox(ImageComboBoxEdit owner)
        {
            Buttons = new EditorButtonCollection();
            Items = new NotifyingCollection<ImageComboBoxItem>(owner.ApplyProperties);
        }

        public EditorButtonCollection Buttons { get; private set; }

        public NotifyingCollection<ImageComboBoxItem> Items { get; private set; }

        /// <summary>The ImageCollection of the items' images (kept, not drawn).</summary>
        public object LargeImages { get; set; }
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        private readonly CheckEdit owner;
        private string caption = string.Empty;

        internal RepositoryItemCheckEdit(CheckEdit owner)
        {
            this.owner = owner;
        }

        public string Caption
        {
            get { return caption; }
            set { caption = value ?? string.Empty; owner.SetCaption(caption); }
        }
    }
}
