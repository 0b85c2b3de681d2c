// Plain stand-in of the host (application): configuration, the add-in command service, toolbars
// (Windows Forms tool strips), the project manager pane (a tab control), the output window, and the
// document open/close events.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using EspritConstants;
using E = Esprit;

namespace EspritHost
{
    public class HostApplication : E.Application
    {
        HostProjectManager projectManager;

        /// <summary>A host with a new lathe document (no event raised) unless openDocument is false.</summary>
        public HostApplication(bool openDocument = true)
        {
            ToolBars.Run = AddIn.RunCommand;
            if (openDocument) Document = new HostDocument(this);
        }
        public HostConfiguration Configuration { get; } = new HostConfiguration();
        public HostDocument Document { get; private set; }
        public HostOutputWindow OutputWindow { get; } = new HostOutputWindow();
        public bool Visible { get; set; } = true;
        public HostToolBars ToolBars { get; } = new HostToolBars();
        public HostAddIn AddIn { get; } = new HostAddIn();
        public HostProjectManager ProjectManager => projectManager ?? (projectManager = new HostProjectManager());
        E.Configuration E.IDualApplication.Configuration => Configuration;
        E.Document E.IDualApplication.Document => Document;
        E.OutputWindow E.IDualApplication.OutputWindow => OutputWindow;
        E.ToolBars E.IDualApplication.ToolBars => ToolBars;
        EspritCommands.AddIn E.IDualApplication.AddIn => AddIn;
        E.ProjectManager E.IDualApplication.ProjectManager => ProjectManager;

        public event E._IApplicationEvents_AfterDocumentOpenEventHandler AfterDocumentOpen;
        public event E._IApplicationEvents_AfterDocumentCloseEventHandler AfterDocumentClose;

        /// <summary>Replaces the document (closing any open one) by a new lathe document and raises AfterDocumentOpen.</summary>
        public HostDocument NewDocument(string fileName = "Part1.esp")
        {
            if (Document != null) CloseDocument();
            Document = new HostDocument(this, fileName);
            RaiseAfterDocumentOpen(fileName);
            return Document;
        }
        /// <summary>Closes the document (Document becomes null) and raises AfterDocumentClose.</summary>
        public void CloseDocument()
        {
            Document = null;
            AfterDocumentClose?.Invoke();
        }
        public void RaiseAfterDocumentOpen(string fileName) => AfterDocumentOpen?.Invoke(fileName);
        /// <summary>Runs a command by its id, as its toolbar button does.</summary>
        public bool RunCommand(int commandId) => AddIn.RunCommand(commandId);
    }

    public class HostConfiguration : E.Configuration
    {
        static readonly string Here = Path.GetDirectoryName(typeof(HostConfiguration).Assembly.Location);
        public espLanguage Language { get; set; } = espLanguage.espEnglish;
        public double ApproximationTolerance { get; set; } = 0.001;
        /// <summary>The folder that holds UThreadTables.xml (the Data folder beside this assembly).</summary>
        public string ThreadTablesDirectory { get; set; } = Path.Combine(Here, "Data");
        public string GetFileDirectory(espFileType FileType) => (int)FileType == 12 ? ThreadTablesDirectory : Here;
    }

    /// <summary>The add-in command service: commands get distinct ids; running one raises OnCommand(cookie, user id).</summary>
    public class HostAddIn : EspritCommands.AddIn
    {
        int next = 100;
        public const int Cookie = 1;
        public readonly Dictionary<int, (int Cookie, int UserId, string Name)> Commands = new Dictionary<int, (int, int, string)>();
        public int GetCookie() => Cookie;
        public int AddCommand(int Cookie, int UserId, string Name) { Commands[++next] = (Cookie, UserId, Name); return next; }
        public void DeleteCommand(int CommandId) => Commands.Remove(CommandId);
        public event EspritCommands._IAddInEvents_OnCommandEventHandler OnCommand;
        /// <summary>Raises OnCommand for the command; false when there is no such command.</summary>
        public bool RunCommand(int commandId)
        {
            if (!Commands.TryGetValue(commandId, out var c)) return false;
            OnCommand?.Invoke(c.Cookie, c.UserId);
            return true;
        }
    }

    public class HostToolBars : E.ToolBars
    {
        readonly List<HostToolBar> list = new List<HostToolBar>();
        /// <summary>Raised when a toolbar is added (the start program shows its tool strip).</summary>
        public event Action<HostToolBar> Added;
        public int Count => list.Count;
        public IEnumerator GetEnumerator() => list.ToList().GetEnumerator();
        /// <summary>By name or 1-based index; throws when missing.</summary>
        public HostToolBar this[object Index] =>
            (Index is string s ? list.FirstOrDefault(t => t.Name == s) : list.ElementAtOrDefault(Convert.ToInt32(Index) - 1))
            ?? throw new ArgumentException("No toolbar " + Index);
        E.ToolBar E.ToolBars.this[object Index] => this[Index];
        public E.ToolBar Add(string Name)
        {
            var t = new HostToolBar(Name, this);
            list.Add(t);
            Added?.Invoke(t);
            return t;
        }
        public void Remove(object Index) { var t = this[Index]; list.Remove(t); t.Strip.Dispose(); }
        public void ResetAll() { }
        internal Func<int, bool> Run = id => false;
    }

    /// <summary>A toolbar shown as a ToolStrip; each button runs its command through the add-in service.</summary>
    public class HostToolBar : E.ToolBar
    {
        readonly List<HostToolBarControl> list = new List<HostToolBarControl>();
        readonly HostToolBars owner;
        bool visible = true;
        internal HostToolBar(string name, HostToolBars owner) { Name = name; this.owner = owner; Strip = new ToolStrip { Text = name }; }
        public ToolStrip Strip { get; }
        public string Name { get; }
        public bool Visible { get => visible; set { visible = value; Strip.Visible = value; } }
        public espToolBarPosition DockPosition { get; private set; }
        public int Count => list.Count;
        public HostToolBarControl this[int Index] => list[Index - 1];
        E.ToolBarControl E.ToolBar.this[int Index] => this[Index];
        public void Dock(espToolBarPosition DockLocation) => DockPosition = DockLocation;
        public void Move(object Left, object Top, object Width, object Height) { }
        public void Float(int Top, int Left) { }
        public void AddSeparator(object Position) => Strip.Items.Add(new ToolStripSeparator());
        public E.ToolBarControl Add(espToolBarControl Type, string Name, int Command, object Position = null)
        {
            var c = new HostToolBarControl(Name, Command);
            c.Button.Click += (s, e) => owner.Run(Command);
            list.Add(c);
            Strip.Items.Add(c.Button);
            return c;
        }
        public void Remove(int Index)
        {
            var c = this[Index];
            list.Remove(c);
            Strip.Items.Remove(c.Button);
            c.Button.Dispose();
        }
    }

    public class HostToolBarControl : E.ToolBarControl
    {
        bool enabled = true;
        internal HostToolBarControl(string name, int command)
        {
            Name = name; CommandId = command;
            Button = new ToolStripButton(name) { ToolTipText = name, DisplayStyle = ToolStripItemDisplayStyle.ImageAndText };
        }
        public string Name { get; }
        public int CommandId { get; }
        public ToolStripButton Button { get; }
        public bool Enabled { get => enabled; set { enabled = value; Button.Enabled = value; } }
        public string SmallBitmap { get; private set; }
        public string LargeBitmap { get; private set; }
        public void SetBitmap(string SmallBitmap, string LargeBitmap)
        {
            this.SmallBitmap = SmallBitmap; this.LargeBitmap = LargeBitmap;
            try { Button.Image = Image.FromFile(SmallBitmap); } catch (Exception) { }
        }
        public void GetBitmap(out string SmallBitmap, out string LargeBitmap) { SmallBitmap = this.SmallBitmap; LargeBitmap = this.LargeBitmap; }
        /// <summary>Clicks the button (runs the command when enabled).</summary>
        public void Click() => Button.PerformClick();
    }

    /// <summary>The project manager pane: a panel holding the tab control of the PM tabs.</summary>
    public class HostProjectManager : E.ProjectManager
    {
        public HostProjectManager()
        {
            PMTabs = new HostPMTabs();
            Pane = new Panel { Width = Width };
            Pane.Controls.Add(PMTabs.TabControl);
        }
        public Panel Pane { get; }
        public bool Visible { get => visible; set { visible = value; Pane.Visible = value; } }
        bool visible = true;
        public int Left { get; private set; }
        public int Top { get; private set; }
        public int Width { get; private set; } = 250;
        public int Height { get; private set; } = 500;
        public void Move(int Left, int Top, int Width, int Height)
        {
            this.Left = Left; this.Top = Top; this.Width = Width; this.Height = Height;
            Pane.Width = Width;
        }
        public HostPMTabs PMTabs { get; }
        E.PMTabs E.IProjectManager.PMTabs => PMTabs;
    }

    public class HostPMTabs : E.PMTabs
    {
        readonly List<HostPMTab> list = new List<HostPMTab>();
        public TabControl TabControl { get; } = new TabControl { Dock = DockStyle.Fill };
        public int Count => list.Count;
        public IEnumerator GetEnumerator() => list.ToList().GetEnumerator();
        /// <summary>Hosts the form of that window handle in a new tab page.</summary>
        public E.PMTab Add(int hWnd, string Caption, object hIcon)
        {
            var page = new TabPage(Caption);
            if (Control.FromHandle(new IntPtr(hWnd)) is Control c)
            {
                if (c is Form f) { f.TopLevel = false; f.FormBorderStyle = FormBorderStyle.None; }
                c.Dock = DockStyle.Fill;
                page.Controls.Add(c);
            }
            TabControl.TabPages.Add(page);
            var tab = new HostPMTab(Caption, hWnd, page);
            list.Add(tab);
            return tab;
        }
        public void Remove(int hWnd)
        {
            var tab = list.FirstOrDefault(t => t.HWND == hWnd);
            if (tab == null) return;
            list.Remove(tab);
            tab.Page.Controls.Clear();
            TabControl.TabPages.Remove(tab.Page);
            tab.Page.Dispose();
        }
        public E.PMTab ActiveTab
        {
            get => list.FirstOrDefault(t => t.Page == TabControl.SelectedTab);
            set => TabControl.SelectedTab = ((HostPMTab)value).Page;
        }
        public int HWND => TabControl.Handle.ToInt32();
    }

    public class HostPMTab : E.PMTab
    {
        internal HostPMTab(string caption, int hwnd, TabPage page) { Caption = caption; HWND = hwnd; Page = page; }
        public string Caption { get; }
        public int HWND { get; }
        public TabPage Page { get; }
        /// <summary>The control hosted in the tab (the add-in's form).</summary>
        public Control Content => Page.Controls.Count > 0 ? Page.Controls[0] : null;
    }

    public class HostOutputWindow : E.OutputWindow
    {
        readonly StringBuilder text = new StringBuilder();
        public bool Visible { get; set; }
        public void Clear() { text.Clear(); Changed?.Invoke(); }
        public void Text(string Text) { text.Append(Text); Changed?.Invoke(); }
        /// <summary>All text written since the last Clear.</summary>
        public string AllText => text.ToString();
        public event Action Changed;
    }
}
