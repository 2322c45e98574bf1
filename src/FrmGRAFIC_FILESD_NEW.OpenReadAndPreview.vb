' Lets a user attach or edit an electronic copy of a document linked to a resident and,
' optionally, to contract, payment and related keys. The copy can be stored as a file path, as
' file bytes in the database, or as a URL. The insert constructor keeps the keys, asks a stored
' procedure for the referring document name and loads the document-kind list. The edit constructor
' runs Fill, which loads the record and sets _TYPE_DOC, before ReadTypes, so the list matches the
' record's type. The Load handler then sets the storage radio buttons and focus, and in edit mode
' queues Preview, which dispatches to Preview1, Preview2 or Preview3 according to the checked
' storage mode; switching mode goes through ChangeTypeSave, which clears the path, the extension
' and the cached bytes.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Web
Imports ClosedXML.Excel
Imports BCCAS.Data
Imports System.Threading

Imports System.Runtime.InteropServices

Imports System.Drawing.Imaging
Imports System.Data
Imports System.Data.SqlClient

Imports System.Drawing

Partial Public Class FrmGRAFIC_FILESD_NEW
    Inherits System.Windows.Forms.Form

#Region " Открытие формы для добавления/редактирования записи "

    ''' <summary>
    ''' Признак того, что запись в базе данных для редактирования закрыта
    ''' </summary>
    Private _prClose As Boolean = False

    ''' <summary>
    ''' Создание объекта c открытием формы для добавления записи.
    ''' </summary>
    Public Sub New(ByVal RESIDENT_ID As Integer, Optional ByVal TYPE_DOC As String = "", Optional ByVal DOG_ID As Integer = 0, Optional ByVal DOG_NPP As Integer = 0, Optional ByVal PS_ID As Integer = 0, Optional ByVal OPL_ID As Integer = 0, Optional ByVal VO_ID As Integer = 0, Optional ByVal PD_ID As Integer = 0)

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

        ' Тип операции формы
        _userOperation = Action.Insert

        ' The fields are set before the query because the parameters below read the fields, not
        ' the constructor arguments; keys that were not supplied stay 0 and TYPE_DOC stays empty.
        Me._RESIDENT_ID = RESIDENT_ID
        Me._TYPE_DOC = TYPE_DOC

        Me._DOG_ID = DOG_ID
        Me._DOG_NPP = DOG_NPP
        Me._PS_ID = PS_ID
        Me._OPL_ID = OPL_ID


        Me._VO_ID = VO_ID
        Me._PD_ID = PD_ID

        'PARAMLER LOAD
        Dim Cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.GRAFIC_FILES_SELECT_REFERS_DOCUMENT_NAME", CommandType.StoredProcedure)
        Cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        Cmd.Parameters.AddWithValue("@RESIDENT_ID", _RESIDENT_ID)
        Cmd.Parameters.AddWithValue("@TYPE_DOC", _TYPE_DOC)

        Cmd.Parameters.AddWithValue("@DOG_ID", _DOG_ID)
        Cmd.Parameters.AddWithValue("@DOG_NPP", _DOG_NPP)
        Cmd.Parameters.AddWithValue("@PS_ID", _PS_ID)
        Cmd.Parameters.AddWithValue("@OPL_ID", _OPL_ID)
        Cmd.Parameters.AddWithValue("@PD_ID", _PD_ID)
        Cmd.Parameters.AddWithValue("@VO_ID", _VO_ID)

        ' Output parameter of up to 500 characters. It is read back after execution only when the
        ' command succeeds; otherwise the fixed fallback text below is shown.
        Cmd.Parameters.Add(New SqlClient.SqlParameter("@NAME", SqlDbType.NVarChar, 500)).Direction = ParameterDirection.Output

        Dim exres As BCCAS.Security.ExecuteCommandInfo = BCCAS.Security.Sql.ExecuteCommand(Cmd)
        If exres.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            txtDocumentBCCAS.Text = Cmd.Parameters.Item("@NAME").Value.ToString
        Else
            txtDocumentBCCAS.Text = "неизвестно"
        End If

        '2022
        Me.ReadTypes()

        ' Заголовок формы
        Me.Text = "Добавление электронной копии документа"

        ' Заголовок кнопки сохранения
        Me.buttonSave.Text = "Добавить"

        ' Если были добавлены новые элементы управления на форму, то 
        ' пробегаем по ним, если TabStop = True добавляем обработчик нажатий 
        ' клавиш на Enter для эмуляции клавиши Tab (см. ниже подпрограмму Control_KeyDown).
        Me.buttonSave.Enabled = BCCAS.Current.User.IsOPER AndAlso BCCAS.Current.User.Documents.GraficFiles.HasFlag(BCCAS.Security.User.Access.A)
        ' Runs after InitializeComponent so that every control in the tree, including nested ones,
        ' gets the Enter-as-Tab handler.
        Me.AddHandlerKeyDown(Me)

        '2022
        If _TYPE_DOC = "PS" Or _TYPE_DOC = "DOGOVOR" Then
            ' For PS and DOGOVOR the tab4512 page stays but the gb4512ES group is hidden while
            ' adding. For any other type the whole page is removed.
            gb4512ES.Visible = False
        Else
            tabsGRAFIC_FILE.TabPages().Remove(tab4512)
        End If

        '26.12.2023
        chkSTREAM.Visible = True


    End Sub


    ''' <summary>
    ''' Создание объекта c открытием формы для изменения записи.
    ''' </summary>
    Public Sub New(ByVal RESIDENT_ID As Integer, ByVal FILES_ID As Integer)

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

        ' Тип операции формы
        _userOperation = Action.Edit
        Me._RESIDENT_ID = RESIDENT_ID
        Me._FILES_ID = FILES_ID

        ' Fill sets _TYPE_DOC and _prClose from the row, and the title, Save button and tab choice
        ' below depend on them. Its Boolean result is not checked here; after a failed read
        ' _TYPE_DOC stays empty, so ReadTypes queries with an empty type and tab4512 is removed.
        Me.Fill(RESIDENT_ID, FILES_ID)

        '2022
        Me.ReadTypes()

        ' Заголовок формы
        If BCCAS.Current.User.IsAUDIT Then
            ' Precedence: an audit user always gets the view-only title, then a closed record, and
            ' only then the edit title.
            Me.Text = "Просмотр электронной копии документа"
        ElseIf _prClose Then
            Me.Text = "Просмотр электронной копии документа (информация закрыта для редактирования)"
        Else
            Me.Text = "Редактирование электронной копии документа"
        End If

        ' Заголовок кнопки сохранения
        Me.buttonSave.Text = "Записать"

        ' Если были добавлены новые элементы управления на форму, то 
        ' пробегаем по ним, если TabStop = True добавляем обработчик нажатий 
        ' клавиш на Enter для эмуляции клавиши Tab (см. ниже подпрограмму Control_KeyDown).
        Me.buttonSave.Enabled = (Not _prClose) And BCCAS.Current.User.IsOPER AndAlso BCCAS.Current.User.Documents.GraficFiles.HasFlag(BCCAS.Security.User.Access.A)
        Me.AddHandlerKeyDown(Me)

        '2022
        If _TYPE_DOC = "PS" Or _TYPE_DOC = "DOGOVOR" Then
            ' Unlike the insert constructor, editing a PS or DOGOVOR record keeps the group and
            ' calls DailyTransferEnabled instead; Fill has already called it once.
            Me.DailyTransferEnabled()
        Else
            tabsGRAFIC_FILE.TabPages().Remove(tab4512)
        End If

    End Sub

    ''' <summary>
    ''' Добавляет обработчик нажатий клавиш на Enter для эмуляции клавиши Tab
    ''' для элементов управления, у которых TabStop = True.
    ''' </summary>
    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        ' Recursive walk: each control with children, such as group boxes and tab pages, is
        ' descended into, so handlers reach controls at any depth.
        For Each ctrl As Control In parent.Controls
            ' Buttons are skipped so that Enter still activates them rather than moving focus.
            If ctrl.TabStop And Not (TypeOf (ctrl) Is Button) Then
                AddHandler ctrl.KeyDown, AddressOf Control_KeyDown
            End If
            If ctrl.Controls.Count > 0 Then
                AddHandlerKeyDown(ctrl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Обработчик нажатий клавиш на Enter для эмуляции клавиши Tab.
    ''' </summary>
    Public Sub Control_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Only Enter is intercepted; all other keys, and any key on a button, keep their normal
        ' behaviour.
        If (TypeOf sender Is Button) OrElse e.KeyCode <> Keys.Enter Then Exit Sub
        ' Marks the key as handled so that the focused control does not also process Enter itself.
        e.Handled = True
        ' From tbU_ISB_ID focus jumps straight to cmbNAME_DOC instead of following the tab order.
        If sender.Equals(Me.tbU_ISB_ID) Then
            Me.cmbNAME_DOC.Focus()
        Else
            ' Arguments: move forward, only TabStop controls, include nested controls, and wrap
            ' from the last control back to the first.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

#End Region

#Region " Переменные формы "

    ''' <summary>
    ''' Тип операции, осуществляемой в форме
    ''' </summary>
    Private Enum Action
        Insert          ' Добавление появление записи на форму для добавления
        Edit            ' Изменение записи
        ''' <summary>
        ''' New_ is an alias with the same value as Insert, so the two compare equal.
        ''' </summary>
        New_ = Insert
    End Enum

    ''' <summary>
    ''' Текущий код нерезидента.
    ''' </summary>
    Private _RESIDENT_ID As Integer = 0
    ''' <summary>
    ''' Stays 0 while adding; in edit mode it holds the record key that Preview2 uses to fetch the
    ''' stored bytes.
    ''' </summary>
    Private _FILES_ID As Integer = 0

#End Region

    ''' <summary>
    ''' Declared as String but returns the Integer field, so VB converts it to decimal text, for
    ''' example 15 becomes "15".
    ''' </summary>
    Public ReadOnly Property NewFILES_ID() As String
        Get
            Return _FILES_ID
        End Get
    End Property

    ''' <summary>
    ''' Selects the document-kind list loaded by ReadTypes and decides whether tab4512 is kept; in
    ''' edit mode it comes from the record.
    ''' </summary>
    Private _TYPE_DOC As String = ""

    Private _DOG_ID As Integer = 0
    Private _DOG_NPP As Integer = 0
    Private _PS_ID As Integer = 0
    Private _OPL_ID As Integer = 0

    Private _VO_ID As Integer = 0

    Private _PD_ID As Integer = 0

    ''' <summary>
    ''' Set by Fill to True when PR_NOT_REC_SEND is non-null in the row, whatever its value; it
    ''' drives the visibility of txtPR_NOT_REC_SEND.
    ''' </summary>
    Private _PR_NOT_REC_SEND As Boolean = False

    Private Sub FrmGRAFIC_FILESD_NEW_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Ширина вкладок
        Me.tabsPreview.ItemSize = New Size(0, 1)

        ' Before this, ItemSize with a height of 1 flattens the tabsPreview headers, so its pages
        ' are switched only from code.
        If Me._userOperation = Action.Insert Then
            ' Добавление
            If BCCAS.Current.Bank.REGNB.StartsWith("2307/") Then
                ' Переключатель "запись пути"
                ' Данные по нерезиденту у них не вносятся

                Me.rbSaveFile.Checked = True
                ' For banks whose REGNB starts with this prefix, a new record is always stored as
                ' file bytes and the other two modes are locked. Setting Checked fires
                ' CheckedChanged, so ChangeTypeSave runs here.
                Me.rbSavePath.Enabled = False
                Me.rbSaveURL.Enabled = False
            Else
                ' Every other bank starts a new record in path mode.
                Me.rbSavePath.Checked = True
            End If

            Me.btnDialogOpenFile.Select()
        Else
            ' Изменение

            If BCCAS.Current.Bank.REGNB.StartsWith("2307/") Then
                ' Переключатель "запись пути"
                ' Данные по нерезиденту у них не вносятся

                If Not Me.rbSavePath.Checked Then
                    ' When editing, only the modes that are not already selected are disabled, so
                    ' a record stored by path or URL keeps its current mode.
                    Me.rbSavePath.Enabled = False
                End If
                If Not Me.rbSaveURL.Checked Then
                    Me.rbSaveURL.Enabled = False
                End If
            End If

            ' An empty extension gets focus first. Otherwise focus goes to the document name with
            ' the caret placed after its text.
            If Me.cmbEXTENSION.Text = "" Then
                Me.cmbEXTENSION.Select()
            Else
                Me.cmbNAME_DOC.Select()
                Me.cmbNAME_DOC.[Select](Me.cmbNAME_DOC.Text.Length, 1)
            End If
        End If

        If Me._userOperation = Action.Edit Then
            ' Preview posts its work with BeginInvoke, so the stored document is shown only after
            ' Load has finished.
            Me.Preview()

            Me.cmbNAME_DOC.Select()
            Me.cmbNAME_DOC.[Select](Me.cmbNAME_DOC.Text.Length, 1)
        Else
            Me.NoPreview("Укажите путь к файлу документа", "")

            Me.btnDialogOpenFile.Select()
        End If

    End Sub

#Region " Чтение с формы "

    ''' <summary>
    ''' Повтоный предаврительный просмотр документа.
    ''' </summary>
    Private Sub Preview()
        ' BeginInvoke queues the delegate on the UI thread's message loop, so the window handle
        ' must already exist; that is why this is called from Load and not from the constructor.
        Me.BeginInvoke(New BCCAS.Data.MethodInvoker(Sub()

                                                        ' Exactly one branch runs for a known storage mode.
                                                        ' If Fill met an unknown TYPE_SAVE and no button is
                                                        ' checked, no preview is started.
                                                        If Me.rbSavePath.Checked Then
                                                            Me.Preview1()
                                                        ElseIf Me.rbSaveFile.Checked Then
                                                            Me.Preview2()
                                                        ElseIf Me.rbSaveURL.Checked Then
                                                            Me.Preview3()
                                                        End If

                                                    End Sub))
    End Sub

    ''' <summary>
    ''' Читает из базы информацию об электронной копии документа
    ''' и выводит полученные данные на форму.
    ''' </summary>
    Private Function Fill(ByVal residentID As Integer, ByVal filesID As Integer) As Boolean
        Dim Cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.GRAFIC_FILES_SELECT_BY_ID", CommandType.StoredProcedure)
        Cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        Cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        Cmd.Parameters.AddWithValue("@FILES_ID", filesID)
        Cmd.Parameters.AddWithValue("@SELECT_PIC", 0)

        ' The code assumes a successful query returns at least one row, because Rows(0) is read
        ' without a count check.
        Dim FillInfo As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd)
        If FillInfo.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка чтения информации об электронной копии документа.", FillInfo.Error, Me.Text)
            Return False
        End If
        Dim dr As DataRow = FillInfo.DT.Rows(0)

        Me._TYPE_DOC = CStr(dr("TYPE_DOC"))
        ' The record counts as closed whenever PR_CLOSE is non-null, whatever its value.
        Me._prClose = (Not IsDBNull(dr("PR_CLOSE")))

        Me.txtDocumentBCCAS.Text = dr("REFERS_DOCUMENT_NAME").ToString


        ' Setting Checked fires ChangeTypeSave, which clears tbPATH and cmbEXTENSION. That is why
        ' the path and extension are assigned only after this Select Case.
        Select Case CInt(dr("TYPE_SAVE"))
            Case 1
                Me.rbSavePath.Checked = True
            Case 2
                Me.rbSaveFile.Checked = True
            Case 3
                Me.rbSaveURL.Checked = True
            Case Else
                ' With an unknown mode no radio button is checked, so the Else branch below fills
                ' tbPATH from PATH.
                BCCAS.Message.Warning("Указан неизвестный способ хранения информации электронной копии документа: " & dr("TYPE_SAVE") & ".", Me.Text)
        End Select

        ' In file mode the field shows the stored file name under a relabelled caption; the other
        ' modes show the stored path or URL.
        If Me.rbSaveFile.Checked Then
            Me.txtPath.Text = "Наименование документа"
            Me.tbPATH.Text = dr("NAME_FILE").ToString
        Else
            Me.tbPATH.Text = dr("PATH").ToString
        End If
        ' The selection is cleared first so that the assigned text is not replaced by a list item.
        Me.cmbEXTENSION.SelectedIndex = -1
        Me.cmbEXTENSION.Text = dr("EXTENSION").ToString
        Me.cmbNAME_DOC.Text = dr("NAME_DOC").ToString
        Me.tbDOCUMENT_NUMBER.Text = dr("DOCUMENT_NUMBER").ToString
        ' A date is shown as dd.MM.yyyy, for example 05.03.2021, and a null date gives empty text.
        Me.dateDOCUMENT_DATE.Text = If(Not IsDBNull(dr("DOCUMENT_DATE")), Format(dr("DOCUMENT_DATE"), "dd.MM.yyyy"), "")

        Me.tbDOCUMENT_PART_NUMBER.Text = dr("DOCUMENT_PART_NUMBER").ToString
        Me.tbPRIM.Text = dr("PRIM").ToString
        Me.tbU_ISB_ID.Text = dr("U_ISB_ID").ToString

        '2022 возвратный
        Me.tbREC_SEND_DATE.Text = If(Not IsDBNull(dr("REC_SEND_DATE")), Format(dr("REC_SEND_DATE"), "dd.MM.yyyy"), "")
        Me.tbREC_SEND_PRIM.Text = dr("REC_SEND_PRIM").ToString

        Me._PR_NOT_REC_SEND = dr("PR_NOT_REC_SEND") IsNot DBNull.Value
        Me.txtPR_NOT_REC_SEND.Visible = Me._PR_NOT_REC_SEND

        '2022
        Me.DailyTransferEnabled()

        Return True
    End Function

    '2022
    Public Sub ReadTypes()
        Dim Cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.GRAFIC_FILES_NAME_DOC_SELECT", CommandType.StoredProcedure)
        Cmd.Parameters.AddWithValue("@TYPE_DOC", Me._TYPE_DOC)

        Dim res As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd)
        If res.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            ' Binding a DataSource selects the first item and overwrites the text, so the current
            ' name is saved here and restored after the binding.
            Dim Text As String = Me.cmbNAME_DOC.Text
            Me.cmbNAME_DOC.DataSource = res.DT
            Me.cmbNAME_DOC.SelectedIndex = -1
            Me.cmbNAME_DOC.SelectedText = Text
            Me.cmbNAME_DOC.Text = Text
        Else
            BCCAS.Message.Error("Ошибка чтения справочника видов документов.", res.Error, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Смена способа хранения документа.
    ''' Сделал здесь, чтобы можно было применять при редактировании.
    ''' </summary>
    Private Sub ChangeTypeSave()

        If (Me.rbSavePath.Checked Or Me.rbSaveFile.Checked) Then
            Me.tbPATH.Text = ""
        Else
            Me.tbPATH.Text = "http://"
        End If
        Me.HideWarning()
        Me.cmbEXTENSION.Text = ""
        ' Cached bytes from an earlier preview are dropped so they cannot be reused under the new
        ' mode.
        Me._PIC = Nothing
        Me.tbPATH.Tag = Nothing

        If Me.rbSavePath.Checked Or Me.rbSaveFile.Checked Then
            Me.txtPath.Text = "Путь к файлу документа"
            ' In the file modes the path is read-only and filled only through the dialog, and the
            ' extension is derived from the file. In URL mode the path is typed by hand and the
            ' extension is chosen by the user.
            Me.tbPATH.ReadOnly = True
            Me.btnDialogOpenFile.Enabled = True
            Me.cmbEXTENSION.Enabled = False
        Else
            Me.txtPath.Text = "URL - cсылка на документ"
            Me.tbPATH.ReadOnly = False
            Me.btnDialogOpenFile.Enabled = False
            Me.cmbEXTENSION.Enabled = True
        End If

        If Me.rbSavePath.Checked Or Me.rbSaveFile.Checked Then
            Me.NoPreview("Укажите путь к файлу документа", "")
        Else
            Me.NoPreview("Укажите URL - cсылку на документ", "")
        End If

        ' ChangeTypeSave also runs from Fill inside the constructor, before the handle exists;
        ' focus is moved only once the window is created.
        If Me.IsHandleCreated Then
            Me.tbPATH.Select()
            Me.tbPATH.[Select](Me.tbPATH.Text.Length, 1)
        End If
    End Sub

    ''' <summary>
    ''' All three handlers share one routine. CheckedChanged fires for the button being unchecked as
    ''' well as the one being checked, so it can run more than once per switch; it reads only the
    ''' current states, so the last call sets the final state.
    ''' </summary>
    Private Sub rbSavePath_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbSavePath.CheckedChanged
        Me.ChangeTypeSave()
    End Sub

    Private Sub rbSaveFile_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbSaveFile.CheckedChanged
        Me.ChangeTypeSave()
    End Sub

    Private Sub rbSaveURL_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbSaveURL.CheckedChanged
        Me.ChangeTypeSave()
    End Sub

    ''' <summary>
    ''' Выборка файла документе через диалог выбора.
    ''' </summary>
    Private Sub btnDialogOpenFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDialogOpenFile.Click
        ' The dialog opens at the current path so the user starts from the file already chosen.
        Me.dialogOpenFile.FileName = Me.tbPATH.Text

        Me.dialogOpenFile.Filter = "Все типы изображений (*.jpg;*.jpeg;*.jpe;*.tif;*.tiff;*.png;*.gif;*.bmp)|*.jpg;*.jpeg;*.jpe;*.tif;*.tiff;*.png;*.gif;*.bmp|Документ PDF (*.pdf)|*.pdf|Текстовые файлы (*.rtf;*.txt)|*.rtf;*.txt|Документ Word (*.doc;*.docx)|*.doc;*.docx|Документ Excel (*.xls;*.xlsx)|*.xls;*.xlsx|Все файлы (*.*)|*.*"
        ' FilterIndex is 1-based; 6 selects the sixth entry, "all files".
        Me.dialogOpenFile.FilterIndex = 6

        If Me.dialogOpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.tbPATH.Text = Me.dialogOpenFile.FileName
            ' In file mode the caption changes back from the document-name label, and bytes
            ' previously loaded from the database are discarded in favour of the newly chosen
            ' file.
            If Me.rbSaveFile.Checked Then
                Me.txtPath.Text = "Путь к файлу документа"
                Me._PIC = Nothing
            End If

            ' Posted with BeginInvoke so the dialog has closed before the preview runs. URL mode
            ' has no branch because the button is disabled there.
            Me.BeginInvoke(New BCCAS.Data.MethodInvoker(Sub()
                                                            If Me.rbSavePath.Checked Then
                                                                Me.Preview1_1()
                                                            ElseIf Me.rbSaveFile.Checked Then
                                                                Me.Preview2_2()
                                                            End If
                                                        End Sub))

        End If
    End Sub

#End Region

#Region " Предварительный просмотр документа "

    ''' <summary>
    ''' Предварительный просмотр документа указанного через переключатель "запись пути".
    ''' </summary>
    Private Sub Preview1()
        ' Проверка заполнения поля пути
        Dim FilePath As String = Me.tbPATH.Text.Trim
        ' An empty path stops with a message and no preview.
        If FilePath = "" Then
            ' Не заполнено поля пути
            Me.NoPreview("Предварительный просмотр документа недоступен", "В базе данных осутствуют сведения о пути к файлу документа.")
            Exit Sub
        End If

        ' Проверка наличия файла
        If Not File.Exists(FilePath) Then
            ' Не существует файла
            Me.NoPreview("Предварительный просмотр документа недоступен", "Файл документа по указанному пути не найден.")
            Exit Sub
        End If

        ' Вид документа
        Dim docType As String = Me.cmbEXTENSION.Text
        ' Расширение файла
        Dim extension As String = Path.GetExtension(FilePath).TrimStart("."c).ToUpper
        ' Example: for a path ending in ".pdf", extension is "PDF". With an empty type the user is
        ' offered PDF; with "JPG" the user is offered a change to PDF. A file without an extension
        ' only unlocks the combo box.
        If extension <> "" Then
            ' Расширение файла определено
            If docType = "" Then
                ' Вид документа не указан
                Me.cmbEXTENSION.Enabled = True
                Me.SetWarning(String.Format("Указать тип {0}?", extension), extension)

            ElseIf docType <> extension Then
                ' Встретили расхождение
                Me.cmbEXTENSION.Enabled = True
                Me.SetWarning(String.Format("Изменить тип на {0}?", extension), extension)

            End If
        Else
            ' Расширение файла не определено
            Me.cmbEXTENSION.Enabled = True
        End If

        ' A type the user has already chosen overrides the file's own extension for the preview.
        If docType <> "" Then
            extension = docType
        End If

        ' No bytes are passed; in path mode only the file path is handed on.
        Me.PreviewFile(FilePath, extension, Nothing)

    End Sub

    ''' <summary>
    ''' Предварительный просмотр документа указанного через переключатель "запись файла".
    ''' </summary>
    Private Sub Preview2()
        ' Проверка заполнения поля пути
        Dim FilePath As String = Me.tbPATH.Text.Trim
        If FilePath = "" Then
            ' Не заполнено поля пути
            Me.NoPreview("Предварительный просмотр документа недоступен", "В базе данных осутствуют сведения о наименовании файла документа.")
            Exit Sub
        End If

        ' The bytes are fetched by _RESIDENT_ID and _FILES_ID. Preview2 is reached only through
        ' Preview in edit mode, where _FILES_ID holds the record key.
        Dim Cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.GRAFIC_FILES_SELECT_PIC_BY_ID", CommandType.StoredProcedure)
        Cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        Cmd.Parameters.AddWithValue("@RESIDENT_ID", _RESIDENT_ID)
        Cmd.Parameters.AddWithValue("@FILES_ID", _FILES_ID)

        Dim exinfo As BCCAS.Security.ExecuteScalarInfo = BCCAS.Security.Sql.ExecuteScalar(Cmd)
        If exinfo.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            ' Документ прочитали
            If IsDBNull(exinfo.Value) Then
                Me.NoPreview("Предварительный просмотр документа недоступен", "Файл документа отсутствует в базе данных.")
                Exit Sub
            End If
        Else
            ' On failure the error text from the call is added to the message.
            Me.NoPreview("Предварительный просмотр документа недоступен", "Не удалось получить файл документа из базы данных. " & exinfo.Error.Message)
            Exit Sub
        End If

        ' Вид документа
        Dim docType As String = Me.cmbEXTENSION.Text
        ' Расширение файла
        Dim extension As String = Path.GetExtension(FilePath).TrimStart("."c).ToUpper
        If extension <> "" Then
            ' Расширение файла определено
            If docType = "" Then
                ' Вид документа не указан
                Me.cmbEXTENSION.Enabled = True
                Me.SetWarning(String.Format("Указать тип {0}?", extension), extension)
            ElseIf docType <> extension Then
                ' Встретили расхождение
                Me.cmbEXTENSION.Enabled = True
                Me.SetWarning(String.Format("Изменить тип на {0}?", extension), extension)
            End If
        Else
            ' Расширение файла не определено
            Me.cmbEXTENSION.Enabled = True
        End If

        If docType <> "" Then
            extension = docType
        End If

        ' The bytes are cached in _PIC; ChangeTypeSave and the file dialog clear this cache.
        Me._PIC = exinfo.Value
        Me.PreviewFile(FilePath, extension, Me._PIC)

    End Sub

    ''' <summary>
    ''' Предварительный просмотр документ указанного через переключатель "запись URL-ссылки".
    ''' </summary>
    Private Sub Preview3()
        ' Проверка заполнения поля URL-ссылки
        Dim url As String = Me.tbPATH.Text.Trim
        If url = "" Then
            ' Не заполнено поля URL-ссылки
            url = "http://"
            Me.tbPATH.Text = url
            Me.NoPreview("Предварительный просмотр документа недоступен", "В базе данных осутствуют сведения о URL-ссылке на документ.")
            Exit Sub
        Else
            ' The bare prefixes and about:blank are treated as no URL at all.
            If url.Equals("about:blank", StringComparison.OrdinalIgnoreCase) Or url.Equals("http://", StringComparison.OrdinalIgnoreCase) Or url.Equals("https://", StringComparison.OrdinalIgnoreCase) Then
                ' Не указан URL по документу
                Me.NoPreview("Предварительный просмотр документа недоступен", "Укажите корректную URL-ссылку на документ.")
                Exit Sub
            End If
        End If

        Dim uriResult As Uri = Nothing
        If Not Uri.TryCreate(url, UriKind.Absolute, uriResult) AndAlso (Not url.StartsWith("http://", StringComparison.OrdinalIgnoreCase) And Not url.StartsWith("https://", StringComparison.OrdinalIgnoreCase)) Then
            url = "http://" & url
            Me.tbPATH.Text = url
        End If

        ' Вид документа
        Dim docType As String = Me.cmbEXTENSION.Text
        ' Расширение файла
        Dim extension As String = ""
        ' Наименование файла
        Dim filename As Object
        Dim response As HttpWebResponse = Nothing

        Try
            ' The request uses the Windows default credentials and the system proxy, and waits at
            ' most 60 × 1000 = 60000 ms.
            Dim request As HttpWebRequest = HttpWebRequest.Create(url)

            request.Credentials = CredentialCache.DefaultCredentials
            request.UseDefaultCredentials = True
            request.CookieContainer = New CookieContainer()
            request.Proxy = WebRequest.DefaultWebProxy()
            request.Method = "GET"
            request.Timeout = 60 * 1000
            request.UserAgent = Me.UserAgent

            response = request.GetResponse()
            Dim contentDisposition As String = response.Headers.[Get]("Content-Disposition")
            Dim contentType As String = response.Headers.[Get]("Content-Type")

            ' Missing headers become empty strings so that the IndexOf checks below do not fail on
            ' Nothing.
            If contentDisposition Is Nothing Then contentDisposition = ""
            If contentType Is Nothing Then contentType = ""

            ' Ответ - страница сайта
            If contentType.IndexOf("text/html") >= 0 Then
                response.Close()
                extension = ""
                Me.PreviewWebSite(url)
                Exit Sub
            End If

            ' Ответ - документ

            filename = ""
            ' The name is taken between the first two quotes after "filename". For example,
            ' attachment; filename="a%20b.pdf" gives a%20b.pdf, which UrlDecode turns into "a
            ' b.pdf" with extension PDF. An unquoted name finds no quotes and is skipped.
            If contentDisposition.IndexOf("filename") >= 0 Then
                Dim i1 As Integer = contentDisposition.IndexOf("filename")
                Dim i2 As Integer = contentDisposition.IndexOf("""", i1 + 1)
                Dim i3 As Integer = contentDisposition.IndexOf("""", i2 + 1)
                If i1 < i2 And i2 < i3 Then
                    filename = contentDisposition.Substring(i2 + 1, i3 - i2 - 1)
                    filename = HttpUtility.UrlDecode(filename)
                    extension = Path.GetExtension(filename).TrimStart("."c).ToUpper
                End If
            End If

            ' When no name or extension was found, the Content-Type decides. The checks run in
            ' order and a later match wins, so "image/tiff", which also contains "image/tif", ends
            ' as TIFF.
            If filename = "" Or extension = "" Then
                If contentType.IndexOf("application/pdf") >= 0 Then
                    filename = "noname.pdf"
                    extension = "PDF"
                End If
                If contentType.IndexOf("image/tif") >= 0 Then
                    filename = "noname.tif"
                    extension = "TIF"
                End If
                If contentType.IndexOf("image/tiff") >= 0 Then
                    filename = "noname.tiff"
                    extension = "TIFF"
                End If
                If contentType.IndexOf("image/png") >= 0 Then
                    filename = "noname.png"
                    extension = "PNG"
                End If
                If contentType.IndexOf("image/jpeg") >= 0 Then
                    filename = "noname.jpeg"
                    extension = "JPEG"
                End If
                If contentType.IndexOf("application/rtf") >= 0 Or contentType.IndexOf("text/rtf") >= 0 Then
                    filename = "noname.rtf"
                    extension = "RTF"
                End If
                If contentType.IndexOf("text/plain") >= 0 Then
                    filename = "noname.txt"
                    extension = "TXT"
                End If
                ' An unrecognised type gets the name "noname" and no extension, so it falls to the
                ' web-page view below.
                If filename = "" Then
                    filename = "noname"
                    extension = ""
                End If
            End If

            If extension <> "" AndAlso docType <> "" AndAlso docType <> extension Then
                ' Встретили расхождение
            End If

            ' As with the file modes, a type the user has chosen takes priority over the one found
            ' in the response.
            If docType <> "" Then
                extension = docType
            End If

            ' The match is exact and uses uppercase. Word and Excel types are not in the list, so
            ' such responses are shown as a web page.
            If Array.IndexOf(New String() {"JPG", "JPEG", "JPE", "TIF", "TIFF", "PNG", "GIF", "BMP", "PDF", "RTF", "TXT"}, extension) >= 0 Then
                ' Документо поддерживаемых типов

                ' Получаем поток для чтения
                Dim responseStream As Stream = response.GetResponseStream()
                ' New Byte(4096) gives the array an upper bound of 4096, so it holds 4097 bytes.
                ' The loop copies chunks until Read returns 0.
                Dim buf As Byte() = New Byte(4096) {}
                Dim ret As New MemoryStream()
                Try
                    Dim readLength As Integer = responseStream.Read(buf, 0, buf.Length)

                    While readLength > 0
                        ret.Write(buf, 0, readLength)
                        readLength = responseStream.Read(buf, 0, buf.Length)
                    End While

                Finally
                    responseStream.Close()
                    response.Close()
                End Try
                Me.PreviewFile(filename, extension, ret.ToArray)

            Else
                ' Документ другой - не отображаем, только сообщение
                response.Close()
                ' Any other type is not downloaded; the URL is shown in the web view instead.
                Me.PreviewWebSite(url)

            End If

        Catch oExc As Exception
            ' Any failure, such as a timeout, an HTTP error status or a malformed URI, closes any
            ' response and shows the exception message.
            If response IsNot Nothing Then response.Close()
            Me.NoPreview("Предварительный просмотр документа недоступен", "Не удалось получить сведения о документе. " & oExc.Message)
        End Try

    End Sub

#End Region


End Class
