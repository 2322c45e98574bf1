' Keeps a grid of stored electronic document copies in step with whichever supported document is
' active in the main MDI window, and lets the user add, edit, view, delete and lock or unlock
' those copies. RefreshGraficFiles picks the document, compares its IDs against the shared refresh
' fields, and reloads only when they differ, so repeated calls for the same record do nothing. The
' refresh fields are filled on each reload and later read by Add to tell the new-copy dialog which
' document to attach to. Single and mass lock and delete operations all go through one private
' shared worker per action, which returns a status and a composed error text.
Imports BCCAS
Imports BCCAS.CustomString
Imports BCCAS.Data

''' <summary>
''' The MDI grid form for electronic copies; only one instance is expected, since RefreshGraficFiles
''' fetches it from the main form by its MDI type.
''' </summary>
Public Class FrmMDI_GRAFIC_FILES
  Implements MDI.IMDI

  ' Переменные обновления МДИ
  Public Shared refreshMDI As MDI.MDIForm = MDI.MDIForm.None
  ''' <summary>
  ''' These fields record which document and IDs the grid was last loaded for; SameRefreshDocument
  ''' compares them with MDI.CurrentID, and Add reads them, so they must only be set together in
  ''' RefreshGraficFiles.
  ''' </summary>
  Public Shared refreshRESIDENT_ID As Integer = 0
  Public Shared refreshUK_ID As Integer = 0
  Public Shared refreshDOG_ID As Integer = 0
  Public Shared refreshDOG_NPP As Integer = 0
  Public Shared refreshOPL_ID As Integer = 0
  Public Shared refreshPD_ID As Integer = 0
  Public Shared refreshVO_ID As Integer = 0

#Region " IMDI "

  Public ReadOnly Property MDIType As MDI.MDIForm Implements MDI.IMDI.MDIType
    Get
      Return MDI.MDIForm.GraficFiles
    End Get
  End Property

  Public ReadOnly Property Table As GridView Implements MDI.IMDI.Table

    Get
      Return GridGraficFiles
    End Get
  End Property

  Public ReadOnly Property FilterMenu As ContextMenuStrip Implements MDI.IMDI.FilterMenu

    Get
      Return Nothing
    End Get
  End Property

  ''' <summary>
  ''' Exactly eight MDI forms can carry electronic copies; any other active form makes the grid show
  ''' an explanatory message and an empty table.
  ''' </summary>
  Public Shared Function DocumentSupportsGraficFiles(document As MDI.MDIForm) As Boolean
    Return {MDI.MDIForm.Residents, MDI.MDIForm.Dogovor, MDI.MDIForm.UK, MDI.MDIForm.Oplata,
            MDI.MDIForm.VO, MDI.MDIForm.SVO, MDI.MDIForm.PD, MDI.MDIForm.SPD}.Contains(document)
  End Function

  ''' <summary>
  ''' Returns True when no reload is needed, either because neither the document nor the last one is
  ''' supported, or because it is the same form with the same resident and the same form-specific
  ''' ID.
  ''' </summary>
  Private Shared Function SameRefreshDocument(document As MDI.MDIForm) As Boolean
    ' Example: document Dogovor, refreshMDI Dogovor, Dogovor still open, same RESIDENT_ID,
    ' refreshDOG_ID 5 = DOG_ID 5 and refreshDOG_NPP 2 = DOG_NPP 2 gives True; a different DOG_NPP
    ' gives False. Residents counts as open when it is the only MDI child. And/Or evaluate every
    ' operand here.
    Return (Not DocumentSupportsGraficFiles(document) And Not DocumentSupportsGraficFiles(refreshMDI)) OrElse
           (document = refreshMDI And
            (FFrmMain.MdiChildOrder.Contains(document) Or
             (document = MDI.MDIForm.Residents And FFrmMain.MdiChildOrder.Count = 1)) And
            refreshRESIDENT_ID = MDI.CurrentID.RESIDENT_ID And
            (document = MDI.MDIForm.Residents Or
             (document = MDI.MDIForm.UK And refreshUK_ID = MDI.CurrentID.PS_ID) Or
             (document = MDI.MDIForm.Dogovor And refreshDOG_ID = MDI.CurrentID.DOG_ID And
              refreshDOG_NPP = MDI.CurrentID.DOG_NPP) Or
             (document = MDI.MDIForm.Oplata And refreshOPL_ID = MDI.CurrentID.OPL_ID) Or
             (document = MDI.MDIForm.VO And refreshVO_ID = MDI.CurrentID.VO_ID) Or
             (document = MDI.MDIForm.SVO And refreshVO_ID = MDI.CurrentID.SVO_VO_ID) Or
             (document = MDI.MDIForm.PD And refreshPD_ID = MDI.CurrentID.PD_ID) Or
             (document = MDI.MDIForm.SPD And refreshPD_ID = MDI.CurrentID.SPD_PD_ID)))
  End Function

  ''' <summary>
  ''' Reloads the grid for the active document; type and filesID decide which row is selected
  ''' afterwards, and refreshAnyway skips the same-document check to force a reload after edits.
  ''' </summary>
  Public Shared Sub RefreshGraficFiles(type As RowSelect, Optional filesID As Integer? = Nothing, Optional refreshAnyway As Boolean = False)
    ' Nothing to refresh when the copies form is closed or no MDI child is active.
    If Not FFrmMain.IsMdiFormOpen(MDI.MDIForm.GraficFiles) OrElse FFrmMain.ActiveMdiChild Is Nothing Then Exit Sub
    Dim frm As FrmMDI_GRAFIC_FILES = DirectCast(FFrmMain.GetMDIForm(MDI.MDIForm.GraficFiles), FrmMDI_GRAFIC_FILES)
    Dim tbl = frm.Table
    Dim cmd = Current.Sql.NewSqlCommand("dbo.GRAFIC_FILES_SELECT_181I", CommandType.StoredProcedure)
    cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
    cmd.Parameters.AddWithValue("@RESIDENT_ID", MDI.CurrentID.RESIDENT_ID)
    ' The procedure returns a display name of the requested document in this output parameter,
    ' shown in txtRequestDocumentName after execution.
    cmd.Parameters.Add(New SqlClient.SqlParameter("@REQUEST_DOCUMENT", SqlDbType.NVarChar, 500)).Direction = ParameterDirection.Output

    Dim currentMdiForm = MDI.GetMDIFormType(FFrmMain.ActiveMdiChild)
    ' Goes ahead when the active form is supported, or when the copies form itself is active and
    ' is either the only child or directly follows a supported form in MdiChildOrder.
    If DocumentSupportsGraficFiles(currentMdiForm) OrElse
       (currentMdiForm = MDI.MDIForm.GraficFiles And
        (FFrmMain.MdiChildOrder.Count = 1 OrElse
         DocumentSupportsGraficFiles(FFrmMain.MdiChildOrder.Last.Previous.Value))) Then
      ' When the copies form is active, the document is the entry before the last in
      ' MdiChildOrder. Example: order Residents, Dogovor, GraficFiles gives Dogovor; with only
      ' GraficFiles open it falls back to Residents.
      Dim document As MDI.MDIForm =
        If(currentMdiForm <> MDI.MDIForm.GraficFiles, currentMdiForm,
        If(FFrmMain.MdiChildOrder.Count = 1, MDI.MDIForm.Residents, FFrmMain.MdiChildOrder.Last.Previous.Value))
      ' Leaves the grid unchanged when SameRefreshDocument reports the same record, unless the
      ' caller forces a reload.
      If Not refreshAnyway AndAlso SameRefreshDocument(document) Then
        Exit Sub
      End If

      'Обновляем Переменные обновления
      refreshMDI = document
      refreshRESIDENT_ID = MDI.CurrentID.RESIDENT_ID
      refreshDOG_ID = MDI.CurrentID.DOG_ID
      refreshDOG_NPP = MDI.CurrentID.DOG_NPP
      refreshUK_ID = MDI.CurrentID.PS_ID
      refreshOPL_ID = MDI.CurrentID.OPL_ID
      ' VO and SVO share refreshVO_ID, as PD and SPD share refreshPD_ID; the value is taken from
      ' the ID that matches the chosen form, so SameRefreshDocument compares like with like.
      refreshVO_ID = If(document = MDI.MDIForm.VO, MDI.CurrentID.VO_ID, MDI.CurrentID.SVO_VO_ID)
      refreshPD_ID = If(document = MDI.MDIForm.PD, MDI.CurrentID.PD_ID, MDI.CurrentID.SPD_PD_ID)

      ' Each form maps to a @TYPE_DOC code plus its own key; VO and SVO both send SPR_VAL_OPR, PD
      ' and SPD both send SPR_CONFIRM, but with different source IDs. Residents needs only the
      ' resident ID already added.
      Select Case document
        Case MDI.MDIForm.Residents
          cmd.Parameters.AddWithValue("@TYPE_DOC", "RESIDENTS")
        Case MDI.MDIForm.UK
          cmd.Parameters.AddWithValue("@TYPE_DOC", "PS")
          cmd.Parameters.AddWithValue("@PS_ID", MDI.CurrentID.PS_ID)
        Case MDI.MDIForm.Dogovor
          cmd.Parameters.AddWithValue("@TYPE_DOC", "DOGOVOR")
          cmd.Parameters.AddWithValue("@DOG_ID", MDI.CurrentID.DOG_ID)
          cmd.Parameters.AddWithValue("@DOG_NPP", MDI.CurrentID.DOG_NPP)
        Case MDI.MDIForm.Oplata
          cmd.Parameters.AddWithValue("@TYPE_DOC", "OPLATA")
          cmd.Parameters.AddWithValue("@OPL_ID", MDI.CurrentID.OPL_ID)
        Case MDI.MDIForm.VO
          cmd.Parameters.AddWithValue("@TYPE_DOC", "SPR_VAL_OPR")
          cmd.Parameters.AddWithValue("@VO_ID", MDI.CurrentID.VO_ID)
        Case MDI.MDIForm.SVO
          cmd.Parameters.AddWithValue("@TYPE_DOC", "SPR_VAL_OPR")
          cmd.Parameters.AddWithValue("@VO_ID", MDI.CurrentID.SVO_VO_ID)
        Case MDI.MDIForm.PD
          cmd.Parameters.AddWithValue("@TYPE_DOC", "SPR_CONFIRM")
          cmd.Parameters.AddWithValue("@PD_ID", MDI.CurrentID.PD_ID)
        Case MDI.MDIForm.SPD
          cmd.Parameters.AddWithValue("@TYPE_DOC", "SPR_CONFIRM")
          cmd.Parameters.AddWithValue("@PD_ID", MDI.CurrentID.SPD_PD_ID)
      End Select
    Else
      ' Unsupported document: refreshRESIDENT_ID is zeroed so Add warns instead of opening the
      ' dialog, and refreshMDI becomes None so the next supported document always reloads.
      Dim document As MDI.MDIForm = If(currentMdiForm <> MDI.MDIForm.GraficFiles, currentMdiForm, FFrmMain.MdiChildOrder.Last.Previous.Value)
      refreshMDI = MDI.MDIForm.None
      refreshRESIDENT_ID = 0
      frm.txtRequestDocumentName.Text = $"Текущий документ системы ({MDI.GetMDIFormName(document)}) не поддерживает хранение электронных копий"
      tbl.UpdateDataSource(New DataTable, RowSelect.None, Nothing, UpdateSettings.None)
      FFrmMain.FFrmDebug.AddText("MDI: ГРАФИЧЕСКИЕ ОБРАЗЫ (БЕЗ ГРАФИКИ)")
      Exit Sub
    End If
    ' The procedure runs only after the parameters above are complete; on failure the grid is
    ' emptied and refreshMDI reset so the next call retries instead of being skipped.
    Dim result = Security.Sql.ExecuteQuery(cmd)
    If result.Status <> Security.ExecuteCommandStatus.Success Then
      Message.Error("Ошибка чтения информации Электронных копий документов.", result.Error, "Электронные копии документов")
      refreshMDI = MDI.MDIForm.None
      tbl.UpdateDataSource(New DataTable, RowSelect.None, Nothing, UpdateSettings.None)
      Exit Sub
    End If
    frm.txtRequestDocumentName.Text = cmd.Parameters("@REQUEST_DOCUMENT").Value.ToString
    ' When filesID is given it is passed as the FILES_ID key so the grid can reposition on that
    ' row after reloading.
    tbl.UpdateDataSource(result.DT, type, If(filesID Is Nothing, Nothing, New PrimaryKey From {{"FILES_ID", filesID}}), UpdateSettings.None)
    FFrmMain.FFrmDebug.AddText("MDI: ГРАФИЧЕСКИЕ ОБРАЗЫ (" & cmd.Parameters("@TYPE_DOC").Value & ")")
  End Sub

#End Region

#Region " Form "

  ''' <summary>
  ''' Resetting refreshMDI makes the first refresh after reopening the form always reload, because
  ''' SameRefreshDocument then finds no matching document.
  ''' </summary>
  Private Sub FrmMDI_GRAFIC_FILES_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    refreshMDI = MDI.MDIForm.None
  End Sub

  Private Sub FrmMDI_GRAFIC_FILES_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

  End Sub

  Public Sub Authorise() Implements MDI.IMDI.Authorise

  End Sub

#End Region

#Region " Lock "

  '''<summary>Открытие / закрытие записи Электронных копий документов из Грид для редактирования</summary>
  Public Sub Lock() Implements MDI.IMDI.Lock
    ' Lock toggles the current row: a null PR_CLOSE means the record is open, so the call locks
    ' it; otherwise it unlocks it.
    If Table.RowCount = 0 Then Exit Sub

    Dim lockRecord As Boolean = IsDBNull(Table.CurrentRow.Cells("PR_CLOSE").Value)
    Lock(DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer),
         DirectCast(Table.CurrentRow.Cells("FILES_ID").Value, Integer),
         DirectCast(Table.CurrentRow.Cells("TYPE_SAVE").Value, Integer),
         DirectCast(Table.CurrentRow.Cells("NAME_PATH_URL").Value, String),
         lockRecord)
  End Sub

  '''<summary>Открытие / закрытие записи Электронных копий документов для редактирования</summary>
  Public Function Lock(residentID As Integer, filesID As Integer, typeSave As Integer, path As String, lockRecord As Boolean) As Boolean
    Dim errorMsg As String = Nothing
    ' The single-row path passes a literal for canIgnore, so a missing document is reported to the
    ' user rather than skipped.
    Dim result = Lock(residentID, filesID, typeSave, path, lockRecord, False, errorMsg)
    If result = OperationStatus.Success Then
      EditDocument(MDI.MDIForm.GraficFiles)
      Return True
    Else
      ' errorMsg already holds the full composed text from the worker, and the status chooses how
      ' Message.ByType presents it.
      Message.ByType(result, errorMsg, Text)
      Return False
    End If
  End Function

  '''<summary>Массовое открытие / закрытие записей Электронных копий документов для редактирования</summary>
  Public Sub Lock(checkedTable As GridView, lockRecord As Boolean)
    Dim rows As List(Of DataGridViewRow) = checkedTable.ChosenRows
    Dim i As Integer = 0
    Dim canIgnore As Boolean

    Me.Cursor = Cursors.WaitCursor
    Progress.Value = 0
    Progress.Maximum = rows.Count - 1
    Progress.Visible = True
    ' i advances only on success, ignorable failure or Ignore; Retry leaves i unchanged so the
    ' same row is sent again, and Abort leaves the loop with the remaining rows untouched.
    While i < rows.Count
      Dim errorMsg As String = Nothing
      Dim status = Lock(DirectCast(rows(i).Cells("RESIDENT_ID").Value, Integer),
                        DirectCast(rows(i).Cells("FILES_ID").Value, Integer),
                        DirectCast(rows(i).Cells("TYPE_SAVE").Value, Integer),
                        DirectCast(rows(i).Cells("NAME_PATH_URL").Value, String),
                        lockRecord,
                        canIgnore,
                        errorMsg)
      If status = OperationStatus.Success OrElse canIgnore Then
        i += 1
        Progress.PerformStep()
      Else
        ' Moving the grid to the failing row lets the user see which record the prompt refers to.
        checkedTable.SetCurrentRow(rows(i).Index)
        Select Case Message.AbortRetryIgnore(errorMsg, Text, status)
          Case DialogResult.Abort : Exit While
          Case DialogResult.Retry 'Continue...
          Case Else : i += 1 : Progress.PerformStep()
        End Select
      End If
    End While
    Me.Cursor = Cursors.Default
    Progress.Visible = False
    ' Called once after the loop, whether it finished or was aborted, so rows already processed
    ' are reflected.
    EditDocument(MDI.MDIForm.GraficFiles)
  End Sub

  ''' <summary>Открытие / закрытие Электронных копий документов</summary>
  ''' <param name="residentID">Идентификатор клиента</param>
  ''' <param name="filesID">Идентификатор Электронных копий документов</param>
  ''' <param name="lockRecord">Открыть/Закрыть для редактирования</param>
  Private Shared Function Lock(residentID As Integer, filesID As Integer,
                               typeSave As Integer, path As String, lockRecord As Boolean,
                               ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
    ' Only a zero return code leaves early with Success; every other path falls through to compose
    ' the message and return Error.
    Dim errorResult As OperationStatus = OperationStatus.Error
    canIgnore = False
    errorMsg = Nothing

    ' The rights check runs before any database call, so a user without open/close rights gets the
    ' same error for every row of a mass operation.
    If Not Current.User.CanOpenClose Then
      errorMsg = "У пользователя отсутствуют права на открытие / закрытие документов для редактирования."
      Return OperationStatus.Error
    End If
    Dim cmd = Current.Sql.NewSqlCommand("dbo.GRAFIC_FILES_CLOSE_OPEN", CommandType.StoredProcedure)
    cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
    cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
    cmd.Parameters.AddWithValue("@FILES_ID", filesID)
    cmd.Parameters.AddWithValue("@UID", Current.User.UID)
    ' PR_CLOSE is set to "*" to close a record and to DBNull to open it, matching the null test
    ' used by the parameterless Lock.
    cmd.Parameters.AddWithValue("@PR_CLOSE", If(Not lockRecord, DBNull.Value, CType("*", Object)))
    Dim result = Security.Sql.ExecuteCommand(cmd)
    Select Case result.Status
      Case Security.ExecuteCommandStatus.Success
        Select Case result.ReturnValue
          Case 0 : Return OperationStatus.Success
          Case 10 : errorMsg = "Внутренняя ошибка"
          ' Code 15 sets canIgnore, so the mass loop skips records that no longer exist without
          ' asking.
          Case 15 : errorMsg = "Документ не найден" : canIgnore = True
          Case 100 : errorMsg = "Ошибка при регистрации события"
          Case Else : errorMsg = "Необработанный код возврата: " & result.ReturnValue
        End Select
      Case Security.ExecuteCommandStatus.ConnectError : errorMsg = Message.Text.NoConnect & " " & result.Error.Message
      Case Security.ExecuteCommandStatus.ExecuteError : errorMsg = Message.Text.ExecuteError & " " & result.Error.Message
    End Select
    ' TYPE_SAVE 2 is a file stored in the database, 1 a link to a file, and any other value a URL
    ' link; the wording only affects the message.
    Dim loadTypeText As String
    Select Case typeSave
      Case 2 : loadTypeText = "файла в базе данных"
      Case 1 : loadTypeText = "ссылки на файл"
      Case Else : loadTypeText = "URL-ссылки"
    End Select
    ' The specific reason from above is wrapped with the action, storage kind and path. Example:
    ' closing a file link whose procedure returned 15 yields the closing message for that link,
    ' ending with the not-found text.
    errorMsg = $"Ошибка при {If(lockRecord, "закрытии", "открытии")} информации для редактирования {loadTypeText} «{path}». {errorMsg}."
    Return errorResult
  End Function

#End Region

#Region " View "

  '''<summary>Просмотр Электронной копии документа</summary>
  Public Sub View() Implements MDI.IMDI.View
    ' The bank, resident and file IDs of the current row identify the copy to open.
    If Table.RowCount > 0 Then
      ViewGraficFile(Current.Bank.ID, DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer), DirectCast(Table.CurrentRow.Cells("FILES_ID").Value, Integer))
    End If
  End Sub

#End Region

#Region " Print "

  '''<summary>Печать Электронных копий документов</summary>
  Public Sub Print() Implements MDI.IMDI.Print

  End Sub

#End Region

#Region " Add "

  '''<summary>Добавление записи Электронных копий документов</summary>
  Public Sub Add() Implements MDI.IMDI.Add

    ' Add relies on the refresh fields from the last RefreshGraficFiles call rather than reading
    ' MDI.CurrentID again, so the new copy attaches to the document the grid is showing.
    If Not MDI.IsAccess(MDI.MDIForm.GraficFiles, Security.User.Access.Add) Then Exit Sub
    ' refreshRESIDENT_ID is zero before any supported load and after an unsupported document, so
    ' no resident is known to attach to.
    If refreshRESIDENT_ID = 0 Then
      Message.Warning("Создайте Клиента Банка, чтобы добавить Электронные копии документов.", "Добавление электронной копии документа")
      Exit Sub
    End If

    ' Starts as RESIDENTS so that any refreshMDI not listed below still opens the dialog at
    ' resident level.
    Dim docType = "RESIDENTS"
    Select Case refreshMDI
      Case MDI.MDIForm.Residents : docType = "RESIDENTS"
      Case MDI.MDIForm.UK : docType = "PS"
      Case MDI.MDIForm.Dogovor : docType = "DOGOVOR"
      Case MDI.MDIForm.Oplata : docType = "OPLATA"
      Case MDI.MDIForm.VO : docType = "SPR_VAL_OPR"
      Case MDI.MDIForm.SVO : docType = "SPR_VAL_OPR"
      Case MDI.MDIForm.PD : docType = "SPR_CONFIRM"
      Case MDI.MDIForm.SPD : docType = "SPR_CONFIRM"
    End Select

    ' Only the ID belonging to the chosen type is passed; every other ID is sent as 0. Example:
    ' for DOGOVOR, DOG_ID and DOG_NPP are passed and the rest are 0.
    Using frmGRAFIC_FILES As New FrmGRAFIC_FILESD_NEW(refreshRESIDENT_ID, docType,
                                                      If(docType = "DOGOVOR", refreshDOG_ID, 0),
                                                      If(docType = "DOGOVOR", refreshDOG_NPP, 0),
                                                      If(docType = "PS", refreshUK_ID, 0),
                                                      If(docType = "OPLATA", refreshOPL_ID, 0),
                                                      If(docType = "SPR_VAL_OPR", refreshVO_ID, 0),
                                                      If(docType = "SPR_CONFIRM", refreshPD_ID, 0))
      frmGRAFIC_FILES.ShowDialog()
    End Using
  End Sub

#End Region

#Region " Delete "

  '''<summary>Удаление записи Электронных копий документов</summary>
  Public Sub Delete() Implements MDI.IMDI.Delete
    If Table.RowCount = 0 Then Exit Sub

    ' The current row is only deleted after the user confirms.
    If Message.Question("Вы действительно хотите удалить электронную копию документа?",
                        "Удаление электронной копии документа", True) = DialogResult.Yes Then
      Delete(DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer),
             DirectCast(Table.CurrentRow.Cells("FILES_ID").Value, Integer),
             DirectCast(Table.CurrentRow.Cells("TYPE_SAVE").Value, Integer),
             DirectCast(Table.CurrentRow.Cells("NAME_PATH_URL").Value, String))
    End If
  End Sub

  '''<summary>Удаление записи Электронной копии документа</summary>
  Public Function Delete(residentID As Integer, filesID As Integer, typeSave As Integer, path As String) As Boolean
    Dim errorMsg As String = Nothing
    Dim result = Delete(residentID, filesID, typeSave, path, False, errorMsg)
    If result = OperationStatus.Success Then
      ' DeleteDocument is called only on success; on failure the composed message is shown
      ' instead.
      DeleteDocument(MDI.MDIForm.GraficFiles)
      Return True
    Else
      Message.ByType(result, errorMsg, Text)
      Return False
    End If
  End Function

  ''' <summary>Массовое удаление объектов</summary>
  ''' <param name="checkedTable">Таблица из которой удаляются объекты</param>
  Public Sub Delete(checkedTable As GridView)
    Dim canIgnore As Boolean
    If Message.Question("Вы действительно хотите удалить выбранные электронные копии документов?",
                        "Массовое удаление электронных копий документов", True) = DialogResult.Yes Then
      Dim rows As List(Of DataGridViewRow) = checkedTable.ChosenRows
      Dim i As Integer = 0

      Me.Cursor = Cursors.WaitCursor
      Progress.Value = 0
      Progress.Maximum = rows.Count - 1
      Progress.Visible = True
      While i < rows.Count
        Dim errorMsg As String = Nothing
        Dim status = Delete(DirectCast(rows(i).Cells("RESIDENT_ID").Value, Integer),
                            DirectCast(rows(i).Cells("FILES_ID").Value, Integer),
                            DirectCast(rows(i).Cells("TYPE_SAVE").Value, Integer),
                            DirectCast(rows(i).Cells("NAME_PATH_URL").Value, String),
                            canIgnore,
                            errorMsg)
        ' The private Delete never sets canIgnore to True, so in this loop every failure,
        ' including a missing document, prompts the user.
        If status = OperationStatus.Success OrElse canIgnore Then
          i += 1
          Progress.PerformStep()
        Else
          checkedTable.SetCurrentRow(rows(i).Index)
          Select Case Message.AbortRetryIgnore(errorMsg, Text, status)
            Case DialogResult.Abort : Exit While
            Case DialogResult.Retry 'Continue...
            Case Else : i += 1 : Progress.PerformStep()
          End Select
        End If
      End While
      Me.Cursor = Cursors.Default
      Progress.Visible = False
      DeleteDocument(MDI.MDIForm.GraficFiles)
    End If
  End Sub

  ''' <summary>Удаление файла</summary>
  ''' <param name="residentID">Идентификатор Клиента</param>
  ''' <param name="filesID">Идентификатор Электронных копий документов</param>
  Private Shared Function Delete(residentID As Integer, filesID As Integer, typeSave As Integer, path As String,
                                 ByRef canIgnore As Boolean, ByRef errorMsg As String) As OperationStatus
    Dim errorResult As OperationStatus = OperationStatus.Error
    canIgnore = False
    errorMsg = Nothing

    ' Delete rights are checked per call, before the database is contacted.
    If Not MDI.IsAccess(MDI.MDIForm.GraficFiles, Security.User.Access.Delete) Then
      errorMsg = "У пользователя отсутствуют права на удаление Электронных копий документов."
      Return OperationStatus.Error
    End If

    Dim cmd = Current.Sql.NewSqlCommand("dbo.GRAFIC_FILES_DELETE", CommandType.StoredProcedure)
    cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
    cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
    cmd.Parameters.AddWithValue("@FILES_ID", filesID)
    cmd.Parameters.AddWithValue("@UID", Current.User.UID)
    ' @ERR_MSG is declared as output but its value is not read; the message comes from the return
    ' code mapping below.
    cmd.Parameters.Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
    Dim result As Security.ExecuteInfo = Security.Sql.ExecuteCommand(cmd)
    Select Case result.Status
      Case Security.ExecuteCommandStatus.Success
        Select Case result.ReturnValue
          Case 0 : Return OperationStatus.Success
          Case 15 : errorMsg = "Документ не найден"
          ' Code 20 is the only case that returns Blocked instead of Error, so the caller can show
          ' it as a locked-record message.
          Case 20 : errorMsg = "Документ закрыт для редактирования" : errorResult = OperationStatus.Blocked
          Case Else : errorMsg = "Необработанный код возврата: " & result.ReturnValue
        End Select
      Case Security.ExecuteCommandStatus.ConnectError : errorMsg = Message.Text.NoConnect & " " & result.Error.Message
      Case Security.ExecuteCommandStatus.ExecuteError : errorMsg = Message.Text.ExecuteError & " " & result.Error.Message
    End Select
    Dim loadTypeText As String
    Select Case typeSave
      Case 2 : loadTypeText = "файл в базе данных"
      Case 1 : loadTypeText = "ссылку на файл"
      Case Else : loadTypeText = "URL-ссылку"
    End Select
    ' Example: deleting a TYPE_SAVE 2 copy that is closed for editing produces the cannot-delete
    ' text for a file in the database, with its path, followed by the closed-for-editing reason.
    errorMsg = $"Невозможно удалить {loadTypeText} «{path}». {errorMsg}."
    Return errorResult
  End Function

#End Region

#Region " Edit "

  ''' <summary>Изменение записи Электронных копий документов</summary>
  Public Sub Edit() Implements MDI.IMDI.Edit
    If Table.RowCount = 0 Then Exit Sub

    ' Editing opens the same dialog as Add, identified only by resident and file IDs of the
    ' existing record.
    Using frmGRAFIC_FILES As New FrmGRAFIC_FILESD_NEW(DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer),
                                                      DirectCast(Table.CurrentRow.Cells("FILES_ID").Value, Integer))
      frmGRAFIC_FILES.ShowDialog()
    End Using
  End Sub

#End Region

#Region " CurrentRow NewRow DeleteRow MarkRow "

  Private Sub GridGRAFIC_FILES_CurrentRowChanged(ByVal sender As Object, ByVal e As GridView.ChangesArgs) Handles GridGraficFiles.CurrentRowChanged
    ' The document selection is passed on only while this grid is active, so background reloads do
    ' not change the main form's state.
    If GridGraficFiles.IsActive Then
      SelectDocument(MDI.MDIForm.GraficFiles)
    End If
  End Sub

  Private Sub GridGRAFIC_FILES_CurrentRowDoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles GridGraficFiles.CurrentRowDoubleClick
    Edit()
  End Sub

#End Region

#Region " Контекстное меню "

  ''' <summary>
  ''' Standard items copy enabled state, text and image from the main toolbar buttons, so the menu
  ''' follows the same rights and lock state as the toolbar.
  ''' </summary>
  Private Sub DocumentsContextMenu_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles DocumentsContextMenu.Opening
    'Стандартное меню
    menuAdd.Enabled = FFrmMain.btnAdd.Enabled
    menuEdit.Enabled = FFrmMain.btnEdit.Enabled
    menuEdit.Text = FFrmMain.btnEdit.Text
    menuDelete.Enabled = FFrmMain.btnDelete.Enabled
    menuAdd.Image = FFrmMain.btnAdd.Image
    menuEdit.Image = FFrmMain.btnEdit.Image
    menuDelete.Image = FFrmMain.btnDelete.Image
    menuLock.Image = FFrmMain.btnCloseOpen.Image
    menuLock.Enabled = FFrmMain.btnCloseOpen.Enabled
    menuLock.Text = FFrmMain.btnCloseOpen.Text
    ' The mass submenu is enabled only when rows are chosen, and each mass item is further gated
    ' by delete or open/close rights.
    If Table.ChosenRowCount > 0 Then
      menuMass.Text = "Операции с выбранными объектами (" & Table.ChosenRowCount & ")"
      menuMass.Enabled = True
      menuMassDelete.Enabled = IsAccess(MDI.MDIForm.GraficFiles, Security.User.Access.Delete)
      menuMassLock.Enabled = Current.User.CanOpenClose
      menuMassUnlock.Enabled = Current.User.CanOpenClose
    Else
      menuMass.Text = "Операции с выбранными объектами"
      menuMass.Enabled = False
    End If
    menuView.Enabled = FFrmMain.btnView.Enabled
    menuView.Image = FFrmMain.btnView.Image

    ' копирование значения ячейки
    Dim menuPoint = Table.PointToClient(DocumentsContextMenu.Location)
    Dim currentCellData = Table.HitTest(menuPoint.X, menuPoint.Y)
    Dim hitCell As DataGridViewCell = If(currentCellData.ColumnIndex >= 0 AndAlso currentCellData.RowIndex >= 0,
                                         Table.Rows(currentCellData.RowIndex).Cells(currentCellData.ColumnIndex), Nothing)
    If hitCell IsNot Nothing AndAlso Table.RowCount > 0 AndAlso TypeOf hitCell Is DataGridViewTextBoxCell AndAlso Not String.IsNullOrWhiteSpace(hitCell.FormattedValue) Then
      Dim currentCellValue As String = hitCell.FormattedValue.ToString()
      ' The label is cut to 50 characters while Tag keeps the full text. Example: an 80-character
      ' value shows its first 50 characters followed by an ellipsis, but copies all 80.
      If currentCellValue.Length <= 50 Then
        menuCopyValue.Text = $"Копировать «{currentCellValue}»"
      Else
        menuCopyValue.Text = $"Копировать «{currentCellValue.Substring(0, 50)} ... »"
      End If
      menuCopyValue.Tag = currentCellValue
      menuCopyValue.Visible = True
    Else
      menuCopyValue.Visible = False
    End If

    'меню фильтров - не используется
    menuSearch.Enabled = Table.RowCount > 0
    menuLog.Enabled = Table.RowCount > 0
  End Sub

  ''' <summary>
  ''' Handles both the main menu and the mass submenu, so mass items reach the same Select by name.
  ''' </summary>
  Private Sub DocumentsContextMenu_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles DocumentsContextMenu.ItemClicked, menuMass.DropDownItemClicked
    ' The menu stays open when the clicked item has a dropdown, such as the mass submenu, so its
    ' items can still be chosen.
    If Not TypeOf e.ClickedItem Is ToolStripMenuItem OrElse Not CType(e.ClickedItem, ToolStripMenuItem).HasDropDownItems Then
      DocumentsContextMenu.Hide()
    End If

    Select Case e.ClickedItem.Name
      Case menuAdd.Name : Add()
      Case menuEdit.Name : Edit()
      Case menuDelete.Name : Delete()
      Case menuLock.Name : Lock()
      Case menuMassDelete.Name : Delete(Table)
      Case menuMassLock.Name : Lock(Table, True)
      Case menuMassUnlock.Name : Lock(Table, False)
      Case menuView.Name : View()
      Case menuCopyValue.Name
        Clipboard.SetText(menuCopyValue.Tag.ToString())
      Case menuSearch.Name : Table.OpenFindForm()
      Case menuLog.Name : OpenLog(MDI.MDIForm.GraficFiles)
    End Select
  End Sub

#End Region

End Class
