// Plain replacement of the DevExpress error provider the add-in uses, built on Windows Forms:
// it keeps one error text per control and marks an editor with an error by a red frame.
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;

namespace DevExpress.XtraEditors.DXErrorProvider
{
    public enum ErrorType
    {
        Default,
        Critical
    }

    public class DXErrorProvider : Component, ISupportInitialize
    {
        private readonly Dictionary<Control, string> errors = new Dictionary<Control, string>();

        public DXErrorProvider()
        {
        }

        public DXErrorProvider(IContainer container)
        {
            if (container != null) container.Add(this);
        }

        /// <summary>The control whose editors are checked (kept for the designer).</summary>
        public Control ContainerControl { get; set; }

        /// <summary>True when any control has a non-empty error text, shown or not.</summary>
        public bool HasErrors
        {
            get { return errors.Values.Any(text => !string.IsNullOrEmpty(text)); }
        }

        /// <summary>Sets the control's error; an empty text clears it.</summary>
        public void SetError(Control control, string errorText, ErrorType errorType = ErrorType.Default)
        {
            if (control == null) return;
            errors[control] = errorText ?? string.Empty;
            var edit = control as BaseEdit;
            if (edit != null) edit.ErrorText = errorText;
        }

        public string GetError(Control control)
        {
            string text;
            return control != null && errors.TryGetValue(control, out text) ? text : string.Empty;
        }

        public void ClearErrors()
        {
            foreach (var control in errors.Keys.ToList()) SetError(control, string.Empty);
            errors.Clear();
        }

        public void BeginInit() { }

        public void EndInit() { }
    }
}
