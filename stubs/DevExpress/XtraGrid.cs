// Plain replacement of the DevExpress grid the add-in uses, built on the Windows Forms DataGridView:
// the rows of DataSource are shown through the main view's columns (FieldName, Caption), sorted by the
// view's SortInfo, and GetFocusedRow gives the object of the current row.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;

namespace DevExpress.XtraGrid
{
    public class GridControl : UserControl, ISupportInitialize
    {
        private readonly DataGridView grid = new DataGridView();
        private object dataSource;
        private BaseView mainView;
        private bool initializing;

        public GridControl()
        {
            ViewCollection = new ViewCollection();
            grid.Dock = DockStyle.Fill;
            grid.AllowUserToAddRows = false;
            grid.AllowUserToDeleteRows = false;
            grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            grid.MultiSelect = false;
            grid.RowHeadersVisible = false;
            grid.ReadOnly = true;
            Controls.Add(grid);
            Size = new Size(400, 200);
        }

        public object DataSource
        {
            get { return dataSource; }
            set { dataSource = value; RefreshGrid(); }
        }

        public BaseView MainView
        {
            get { return mainView; }
            set
            {
                mainView = value;
                if (mainView != null) mainView.GridControl = this;
                RefreshGrid();
            }
        }

        public ViewCollection ViewCollection { get; private set; }

        public bool ShowOnlyPredefinedDetails { get; set; }

        public void BeginInit()
        {
            initializing = true;
        }

        public void EndInit()
        {
            initializing = false;
            RefreshGrid();
        }

        /// <summary>Fills the grid again from DataSource and the main view's columns.</summary>
        internal void RefreshGrid()
        {
            if (initializing) return;
            grid.Rows.Clear();
            grid.Columns.Clear();
            var view = mainView as GridView;
            if (view == null) return;

            grid.ReadOnly = !view.OptionsBehavior.Editable;
            var columns = view.Columns.Where(c => c.Visible).OrderBy(c => c.VisibleIndex).ToList();
            foreach (var column in columns)
            {
                var gridColumn = new DataGridViewTextBoxColumn { HeaderText = column.Caption ?? column.FieldName, Name = column.Name };
                if (column.Width > 0) gridColumn.Width = column.Width;
                grid.Columns.Add(gridColumn);
            }
            if (columns.Count == 0) return;

            IEnumerable<object> rows = Rows(dataSource);
            IOrderedEnumerable<object> sorted = null;
            foreach (var sort in view.SortInfo.Where(s => s.Column != null && s.SortOrder != ColumnSortOrder.None))
            {
                string field = sort.Column.FieldName;
                Func<object, object> key = row => FieldValue(row, field);
                bool descending = sort.SortOrder == ColumnSortOrder.Descending;
                if (sorted == null)
                    sorted = descending ? rows.OrderByDescending(key, ValueComparer.Instance) : rows.OrderBy(key, ValueComparer.Instance);
                else
                    sorted = descending ? sorted.ThenByDescending(key, ValueComparer.Instance) : sorted.ThenBy(key, ValueComparer.Instance);
            }
            if (sorted != null) rows = sorted;

            foreach (var row in rows)
            {
                // Cells get copies of the field values, and the row object goes in Tag. An edit
                // made while Editable is true therefore stays in the cell and never reaches the
                // row object, unlike the DevExpress grid, which edits the bound data.
                int index = grid.Rows.Add(columns.Select(c => FieldValue(row, c.FieldName)).ToArray());
                grid.Rows[index].Tag = row;
            }
        }

        /// <summary>The object of the current row; the first row when none is current; Nothing when empty.</summary>
        internal object FocusedRow()
        {
            if (grid.CurrentRow != null) return grid.CurrentRow.Tag;
            return grid.Rows.Count > 0 ? grid.Rows[0].Tag : null;
        }

        private static IEnumerable<object> Rows(object source)
        {
            var listSource = source as IListSource;
            if (listSource != null) source = listSource.GetList();
            var items = source as IEnumerable;
            // The rows are copied into a list once. Later changes to the source list, including
            // IBindingList change events, show only after the next refresh (setting DataSource or
            // MainView, or EndInit). The DevExpress grid follows such changes by itself.
            return items == null || source is string ? Enumerable.Empty<object>() : items.Cast<object>().ToList();
        }

        private static object FieldValue(object row, string fieldName)
        {
            if (row == null || string.IsNullOrEmpty(fieldName)) return null;
            var property = TypeDescriptor.GetProperties(row).Find(fieldName, true);
            return property == null ? null : property.GetValue(row);
        }

        private class ValueComparer : IComparer<object>
        {
            public static readonly ValueComparer Instance = new ValueComparer();

            public int Compare(object x, object y)
            {
                return Comparer.Default.Compare(x, y);
            }
        }
    }
}

namespace DevExpress.XtraGrid.Views.Base
{
    public class ViewCollection : Collection<BaseView>
    {
        public void AddRange(BaseView[] views)
        {
            foreach (var view in views) Add(view);
        }
    }

    public abstract class BaseView : Component, ISupportInitialize
    {
        public GridControl GridControl { get; set; }

        public string Name { get; set; }

        public void BeginInit() { }

        public void EndInit()
        {
            if (GridControl != null) GridControl.RefreshGrid();
        }
    }
}

namespace DevExpress.XtraGrid.Views.Grid
{
    public class GridOptionsBehavior
    {
        public GridOptionsBehavior()
        {
            Editable = true;
        }

        public DefaultBoolean AllowAddRows { get; set; }

        public DefaultBoolean AllowDeleteRows { get; set; }

        public bool Editable { get; set; }
    }

    public class OptionsColumnLayout
    {
        public bool AddNewColumns { get; set; }

        public bool RemoveOldColumns { get; set; }
    }

    public class GridOptionsLayout
    {
        public GridOptionsLayout()
        {
            Columns = new OptionsColumnLayout();
        }

        public OptionsColumnLayout Columns { get; private set; }
    }

    public class GridOptionsView
    {
        /// <summary>
        /// Kept but unused: no group panel is drawn and rows cannot be grouped, while the
        /// DevExpress GridView shows a group panel by default.
        /// </summary>
        public bool ShowGroupPanel { get; set; }
    }

    /// <summary>The columns, options and sorting of a grid's rows.</summary>
    public class GridView : BaseView
    {
        public GridView()
        {
            Columns = new GridColumnCollection();
            SortInfo = new GridColumnSortInfoCollection();
            OptionsBehavior = new GridOptionsBehavior();
            OptionsLayout = new GridOptionsLayout();
            OptionsView = new GridOptionsView();
        }

        public GridColumnCollection Columns { get; private set; }

        public GridColumnSortInfoCollection SortInfo { get; private set; }

        public GridOptionsBehavior OptionsBehavior { get; private set; }

        public GridOptionsLayout OptionsLayout { get; private set; }

        public GridOptionsView OptionsView { get; private set; }

        public object GetFocusedRow()
        {
            return GridControl == null ? null : GridControl.FocusedRow();
        }
    }
}

namespace DevExpress.XtraGrid.Columns
{
    public class GridColumn
    {
        public string Caption { get; set; }

        public string FieldName { get; set; }

        public string Name { get; set; }

        public bool Visible { get; set; }

        public int VisibleIndex { get; set; }

        public int Width { get; set; }
    }

    public class GridColumnSortInfo
    {
        public GridColumnSortInfo(GridColumn column, ColumnSortOrder sortOrder)
        {
            Column = column;
            SortOrder = sortOrder;
        }

        public GridColumn Column { get; private set; }

        public ColumnSortOrder SortOrder { get; private set; }
    }

    public class GridColumnCollection : Collection<GridColumn>
    {
        public void AddRange(GridColumn[] columns)
        {
            foreach (var column in columns) Add(column);
        }
    }

    public class GridColumnSortInfoCollection : Collection<GridColumnSortInfo>
    {
        public void AddRange(GridColumnSortInfo[] sortInfos)
        {
            foreach (var sortInfo in sortInfos) Add(sortInfo);
        }
    }
}
