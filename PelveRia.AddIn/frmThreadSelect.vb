''' <summary>
''' A dialog for picking one thread from a threading database. Construction renames the grid's
''' diameter and lead columns to inch or metric fields, builds the database and fills the
''' thread-form list sorted by name. Choosing a form binds that table's threads to the grid, and
''' Import stores the focused row and closes with OK. Callers read Thread after the dialog returns.
''' </summary>
Friend Class frmThreadSelect
  Private threadData As ThreadDB.Database
  ''' <summary>
  ''' Set only by Import; otherwise Thread stays Nothing.
  ''' </summary>
  Private _thread As ThreadDB.ThreadInfo = Nothing

  Friend ReadOnly Property Thread() As ThreadDB.ThreadInfo
    Get
      Return _thread
    End Get
  End Property
  Friend Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    LoadThreadData()
  End Sub
  Private Sub LoadThreadData()
    Try
      ' If any step fails, the message is shown and the dialog still opens; if the database was
      ' never built, LoadThreads leaves the grid empty.
      mapThreadColumnsUnit()
      threadData = New ThreadDB.Database(Connect.EApp)
      LoadThreadFormItems()
    Catch ex As Exception
      DevExpress.XtraEditors.XtraMessageBox.Show("Unable to load threading database" & vbNewLine & ex.Message & vbNewLine & _
                                                 "If you continue to get this message try to" & vbNewLine & _
                                                 "Open the database from the ESPRIT threading cycle." & vbNewLine & _
                                                 "This will create the user copy that is required.", "Data Loading Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub
  Private Sub mapThreadColumnsUnit()
    Dim unit As EspritConstants.espUnitType = Connect.EApp.Document.SystemUnit
    For Each column As DevExpress.XtraGrid.Columns.GridColumn In GridView1.Columns
      ' Only these four captions get field names; for example, "Major Diameter" in an inch
      ' document becomes ETMajorDiameterInch. Other columns are left unchanged.
      Select Case column.Caption
        Case "Nominal Diameter"
          column.FieldName = "NominalDiameter"
        Case "Lead"
          column.FieldName = "Lead"
        Case "Major Diameter"
          column.FieldName = "ETMajorDiameter"
        Case "Minor Diameter"
          column.FieldName = "ETMinorDiameter"
        Case Else
          Continue For
      End Select
      ' Any system unit other than inch takes the Metric fields.
      If unit = EspritConstants.espUnitType.espINCH Then
        column.FieldName &= "Inch"
      Else
        column.FieldName &= "Metric"
      End If

    Next
  End Sub
  Private Sub LoadThreadFormItems()
    For Each ThreadFormName As String In From table In threadData.ThreadTables Order By table.Name Select table.Name
      edtThreadForm.Properties.Items.Add(ThreadFormName)
    Next
  End Sub
  Private Sub LoadThreads(ByVal threadForm As String)
    ' A database that failed to load, or a saved name that no table has, leaves the grid empty.
    If threadData Is Nothing Then Exit Sub
    Dim selectedThreadTable = From table In threadData.ThreadTables Where (table.Name = threadForm)
    GridControl1.DataSource = selectedThreadTable.FirstOrDefault?.Threads
  End Sub
  Private Sub edtThreadForm_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles edtThreadForm.SelectedValueChanged
    LoadThreads(CStr(TryCast(sender, DevExpress.XtraEditors.BaseEdit).EditValue))
  End Sub
  Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
    ' If no row is focused, Thread is Nothing even though the result is OK.
    _thread = GridView1.GetFocusedRow
    DialogResult = Windows.Forms.DialogResult.OK
    Close()
  End Sub

  Private Sub frmThreadSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    ' Binds the selected form to a saved setting, so the last choice is kept between sessions.
    edtThreadForm.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", My.Settings, "frmThreadSelect_edtThreadForm"))
  End Sub
End Class
