' Lookup dialog that shows either the BIK or the SWIFT reference table, chosen once in the
' constructor by switching to the matching tab and loading that table through a stored procedure.
' ReferenceGrid resolves the grid on the selected tab, so filtering and selection act on the
' loaded table. The select button, or a double-click that triggers it, sets a flag and closes the
' form. The caller then reads SelectedRaw, which returns the current row only when that flag was
' set.
Imports BCCAS.Data
Public Class FrmSWIFT

  Public Enum ReferenceType
    BIK
    SWIFT
  End Enum


  Private m_NAMEB As String = ""
  Private m_KOD As String = ""
  Private m_KODS As String = ""

  Private _isSelectRow As Boolean = False
  ''' <summary>
  ''' Returns Nothing after Cancel or when the window is closed without Select, because _isSelectRow
  ''' is then False.
  ''' </summary>
  Public ReadOnly Property SelectedRaw As DataGridViewRow
    Get
      If (_isSelectRow) Then Return ReferenceGrid.CurrentRow
      Return Nothing
    End Get
  End Property
  ''' <summary>
  ''' Maps the selected tab to its grid; any other tab throws, so a new tab needs its own case here.
  ''' </summary>
  Private ReadOnly Property ReferenceGrid As GridView
    Get
      Select Case Tabs.SelectedTab.Name
        Case TabBIK.Name : Return GridBIK
        Case TabSWIFT.Name : Return GridSWIFT
        Case Else : Throw New Exception("Неизвестный тип справочника: " & Tabs.SelectedTab.Name & ".")
      End Select
    End Get
  End Property

  Public Sub New(ByVal reference As ReferenceType, Optional selectKOD As Object = Nothing)
    InitializeComponent()
    ' A one-pixel item height leaves the tab headers practically invisible, so the user cannot
    ' switch between the two references.
    Tabs.ItemSize = New Size(0, 1)
    'Окно в состоянии ожидания
    Me.Cursor = Cursors.WaitCursor
    Select Case reference
      Case ReferenceType.BIK
        Tabs.SelectedTab = TabBIK
        Text = "Справочник БИК"
        ' A missing or blank selectKOD ends up as no preselected row, because the fill methods
        ' turn blank codes into Nothing.
        FillGridBIK(CStr(selectKOD))
      Case ReferenceType.SWIFT
        Tabs.SelectedTab = TabSWIFT
        Text = "Справочник СВИФТ"
        FillGridSWIFT(CStr(selectKOD))

    End Select
    Me.Cursor = Cursors.Default
  End Sub

  Private Sub FillGridSWIFT(KOD As String)
    Dim res = BCCAS.Security.Sql.ExecuteQuery(BCCAS.Current.Sql.NewSqlCommand("dbo.SWIFT_SELECT", CommandType.StoredProcedure))
    ' On a failed query the method returns without binding the grid; an empty result only warns
    ' and still binds.
    If res.Status <> BCCAS.Security.ExecuteCommandStatus.Complete Then
      BCCAS.Message.Error("Ошибка чтения информации из таблицы SWIFT.", res.Error, Text)
      Return
    End If
    If (res.DT.Rows.Count = 0) Then
      BCCAS.Message.Warning("Справочник СВИФТ пустой.", "Заполните справочник.", Text)
    End If
    ' Blank or whitespace codes become Nothing so no key is passed; otherwise the code is trimmed,
    ' e.g. " ABC " is looked up as "ABC" in SWIFT_KOD.
    KOD = If(String.IsNullOrWhiteSpace(KOD), Nothing, KOD.Trim)
    GridSWIFT.UpdateDataSource(res.DT, RowSelect.FirstCode, If(KOD Is Nothing, Nothing, New PrimaryKey From {{"SWIFT_KOD", KOD}}))
  End Sub

  Private Sub FillGridBIK(KOD As String)
    Dim res = BCCAS.Security.Sql.ExecuteQuery(BCCAS.Current.Sql.NewSqlCommand("dbo.BIK_SELECT", CommandType.StoredProcedure))
    If res.Status <> BCCAS.Security.ExecuteCommandStatus.Complete Then
      BCCAS.Message.Error("Ошибка чтения информации из таблицы BIK.", res.Error, Text)
      Return
    End If
    If (res.DT.Rows.Count = 0) Then
      BCCAS.Message.Warning("Справочник БИК пустой.", "Заполните справочник.", Text)
    End If
    KOD = If(String.IsNullOrWhiteSpace(KOD), Nothing, KOD.Trim)
    GridBIK.UpdateDataSource(res.DT, RowSelect.FirstCode, If(KOD Is Nothing, Nothing, New PrimaryKey From {{"BIK_KOD", KOD}}))
  End Sub

  Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
    _isSelectRow = False
    Close()
  End Sub

  Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
    If (ReferenceGrid.CurrentRow Is Nothing) Then
      BCCAS.Message.Warning("Необходимо выбрать строку в таблице.", "")
    Else
      _isSelectRow = True
      Close()
    End If
  End Sub

  Private Sub tbFilter_TextChanged(sender As Object, e As EventArgs) Handles tbFilter.TextChanged
    Me.ReferenceGrid.SetFilterOnVisibleTextColumns(tbFilter.Text)
  End Sub

  Private Sub GridSWIFT_CurrentRowChanged(sender As Object, e As GridView.ChangesArgs) Handles GridSWIFT.CurrentRowChanged
    ' Select is enabled only while the grid has rows.
    btnSelect.Enabled = GridSWIFT.RowCount > 0
  End Sub

  Private Sub GridBIK_CurrentRowChanged(sender As Object, e As GridView.ChangesArgs) Handles GridBIK.CurrentRowChanged
    btnSelect.Enabled = GridBIK.RowCount > 0
  End Sub

  Private Sub GridBIK_DoubleClick(sender As Object, e As EventArgs) Handles GridBIK.DoubleClick
    If GridBIK.CurrentRow IsNot Nothing Then
      ' Double-click reuses the select handler, so the empty-row check and the flag setting stay
      ' in one place.
      btnSelect.PerformClick()
    End If
  End Sub

  Private Sub gridSWIFT_CurrentRowDoubleClick(sender As Object, e As EventArgs) Handles GridSWIFT.DoubleClick
    If Me.GridSWIFT.CurrentRow IsNot Nothing Then
      btnSelect.PerformClick()
    End If
  End Sub
End Class
