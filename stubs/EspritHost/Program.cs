// Plain stand-in of the host (start program): a main window with the toolbars, the project manager
// pane, the document's features to select and the output text; it loads the add-in
// (PelveRia.AddIn.Connect) and connects and disconnects it as the host does.
using System;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using EspritConstants;
using Extensibility;

namespace EspritHost
{
    public static class Program
    {
        /// <summary>The first argument, if any, is the path of PelveRia.AddIn.dll.</summary>
        [STAThread]
        public static void Main(string[] args)
        {
            System.Windows.Forms.Application.EnableVisualStyles();
            var app = new HostApplication();
            System.Windows.Forms.Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException);
            System.Windows.Forms.Application.ThreadException += (s, e) => app.OutputWindow.Text("Error: " + e.Exception + "\r\n");
            using (var window = new MainWindow(app, args.FirstOrDefault()))
                System.Windows.Forms.Application.Run(window);
        }
    }

    public class MainWindow : Form
    {
        readonly HostApplication app;
        readonly string addInPath;
        readonly Panel toolbars = new Panel { Dock = DockStyle.Top, Height = 0 };
        readonly ListBox features = new ListBox { Dock = DockStyle.Fill, SelectionMode = SelectionMode.MultiExtended, IntegralHeight = false };
        readonly TextBox output = new TextBox { Dock = DockStyle.Bottom, Multiline = true, ReadOnly = true, ScrollBars = ScrollBars.Vertical, Height = 130 };
        HostDocument watched;
        bool filling;
        IDTExtensibility2 addIn;

        public MainWindow(HostApplication app, string addInPath = null)
        {
            this.app = app;
            this.addInPath = addInPath;
            Text = "Lathe host (stand-in)";
            Size = new Size(1200, 750);
            var menu = new MenuStrip();
            var document = new ToolStripMenuItem("Document");
            document.DropDownItems.Add("New", null, (s, e) => app.NewDocument());
            document.DropDownItems.Add("Close", null, (s, e) => app.CloseDocument());
            document.DropDownItems.Add("Turning mode", null, (s, e) => SetMode(espMachiningMode.espTurningMode));
            document.DropDownItems.Add("Milling mode", null, (s, e) => SetMode(espMachiningMode.espMillingMode));
            document.DropDownItems.Add("Operation from selected chains", null, (s, e) => AddOperations());
            menu.Items.Add(document);
            var pane = app.ProjectManager.Pane;
            pane.Dock = DockStyle.Left;
            Controls.AddRange(new Control[] { features, new Splitter { Dock = DockStyle.Left }, pane, output, toolbars, menu });
            MainMenuStrip = menu;

            foreach (HostToolBar t in app.ToolBars) AddStrip(t);
            app.ToolBars.Added += AddStrip;
            toolbars.ControlRemoved += (s, e) => toolbars.Height = toolbars.Controls.Cast<Control>().Sum(c => c.Height);
            app.OutputWindow.Changed += () => output.Text = app.OutputWindow.AllText.Replace("\r\n", "\n").Replace("\n", Environment.NewLine);
            app.AfterDocumentOpen += f => Watch();
            app.AfterDocumentClose += Watch;
            features.SelectedIndexChanged += (s, e) => { if (!filling) app.Document?.Select(features.SelectedItems.Cast<object>().ToArray()); };
            Load += (s, e) => { Watch(); Connect(); };
            FormClosed += (s, e) => Disconnect();
        }

        void AddStrip(HostToolBar t)
        {
            t.Strip.Dock = DockStyle.Top;
            toolbars.Controls.Add(t.Strip);
            toolbars.Height = toolbars.Controls.Cast<Control>().Sum(c => c.Height);
        }

        void SetMode(espMachiningMode mode) { if (app.Document != null) app.Document.MachiningMode = mode; }
        /// <summary>Makes one operation (Op 1, Op 2, ...) from each feature chain in the selection, as the host's machining commands would.</summary>
        void AddOperations()
        {
            var doc = app.Document;
            if (doc == null) return;
            foreach (var chain in doc.Group.Cast<object>().OfType<HostFeatureChain>())
                Say("Operation " + doc.AddOperation(chain, "Op " + (doc.Operations.Count + 1)).Name + " made from " + chain.Name);
        }

        void Say(string text) => app.OutputWindow.Text(text + "\r\n");

        /// <summary>Follows the current document: its features are listed again on each Refresh.</summary>
        void Watch()
        {
            if (watched != null) watched.Refreshed -= FillFeatures;
            watched = app.Document;
            if (watched != null) watched.Refreshed += FillFeatures;
            FillFeatures();
        }

        void FillFeatures()
        {
            filling = true;
            features.BeginUpdate();
            features.Items.Clear();
            if (watched != null)
                foreach (var f in watched.Features)
                {
                    int i = features.Items.Add(f);
                    if (watched.Group.Cast<object>().Contains(f)) features.SetSelected(i, true);
                }
            features.EndUpdate();
            filling = false;
        }

        string FindAddIn()
        {
            if (!string.IsNullOrEmpty(addInPath)) return addInPath;
            string here = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
            return new[] { Path.Combine(here, "PelveRia.AddIn.dll"), Path.Combine(here, "../../../../../PelveRia.AddIn/bin/Debug/net48/PelveRia.AddIn.dll") }
                .Select(Path.GetFullPath).FirstOrDefault(File.Exists)
                ?? throw new FileNotFoundException("PelveRia.AddIn.dll is neither beside the host nor in PelveRia.AddIn/bin/Debug/net48");
        }

        /// <summary>Loads the add-in, calls OnConnection and raises AfterDocumentOpen; failures go to the output text.</summary>
        void Connect()
        {
            try
            {
                string path = FindAddIn();
                var type = Assembly.LoadFrom(path).GetType("PelveRia.AddIn.Connect", true);
                addIn = (IDTExtensibility2)Activator.CreateInstance(type);
                Array custom = new object[0];
                // Only OnConnection is called, with null for the add-in instance; this stub never
                // calls OnAddInsUpdate or OnStartupComplete, whereas an IDTExtensibility2 host
                // that loads an add-in at startup also calls OnStartupComplete once its startup is
                // done.
                addIn.OnConnection(app, ext_ConnectMode.ext_cm_Startup, null, ref custom);
                Say("Add-in loaded: " + path);
                if (app.Document != null) app.RaiseAfterDocumentOpen(app.Document.FileName);
            }
            catch (Exception ex)
            {
                addIn = null;
                Say("The add-in could not be loaded: " + ex);
            }
        }

        void Disconnect()
        {
            if (addIn == null) return;
            Array custom = new object[0];
            // OnBeginShutdown is never called before OnDisconnection in this stub, whereas an
            // IDTExtensibility2 host calls it when its shutdown begins.
            try { addIn.OnDisconnection(ext_DisconnectMode.ext_dm_HostShutdown, ref custom); }
            catch (Exception ex) { Console.Error.WriteLine("OnDisconnection failed: " + ex); }
            addIn = null;
        }
    }
}
