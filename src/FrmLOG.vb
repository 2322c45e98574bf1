' Shows the event log for a single object of one of thirteen kinds in a grid; the kind is chosen
' by an MDI.MDIForm value. The parameterized constructor checks the kind and stores the
' identifiers that kind needs. It then calls RefreshLog, which runs the log stored procedure for
' that kind, binds the rows to the grid and asks GetName for the window caption. GetName runs a
' second, kind-specific procedure that reads the object itself and builds a Russian title from its
' columns. Both procedures always receive the bank number, and callers should show the form only
' when CanShow came back True.
Option Explicit On

Imports System.Data.SqlClient
Imports BCCAS.Data
Imports BCCAS.Security
Public Class FrmLOG
    ''' <summary>
    ''' Set to True only inside the parameterized constructor, and only when the first log load
    ''' succeeded. The parameterless constructor leaves it False, so a caller can construct the form
    ''' and skip showing it when the database read failed.
    ''' </summary>
    Public ReadOnly CanShow As Boolean = False

    ' Тип объекта, по которому выводится журнал событий (см.: MDI.MDIForm).
    Private _type As MDI.MDIForm

    ''' <summary>
    ''' Each identifier is read only by the branches of the kind that needs it. Identifiers omitted
    ''' in the constructor arrive as 0, because Nothing for an Integer is 0.
    ''' </summary>
    Private _bankID As Integer        ' Номер банка
    Private _upolnombID As Integer    ' Номер уполномоченного лица банка
    Private _residentID As Integer    ' Номер клиента
    Private _upolnomrID As Integer    ' Номер уполномоченного лица клиента
    Private _schetID As Integer    ' Номер счёта
    Private _partnerID As Integer    ' Номер иностранного контрагента
    Private _partnerBankID As Integer    ' Номер банка контрагента
    Private _thirdPartyID As Integer    ' Номер третьего лица
    Private _dogovorID As Integer    ' Номер договора / контракта
    Private _dogovorNPP As Integer    ' Номер допсоглашения
    Private _ukID As Integer    ' Номер ПС / УК
    Private _pdID As Integer    ' Номер подтверждающего документа
    Private _oplataID As Integer    ' Номер платежа
    Private _voID As Integer    ' Номер ВО
    Private _rubID As Integer    ' Номер рубрики
    Private _rubNPP As Integer    ' НПП рубрики


    Private _graficID As Integer    ' Номер файла
    ''' <summary>
    ''' Leaves every identifier at 0 and CanShow False, and loads nothing.
    ''' </summary>
    Public Sub New()

        ' Этот вызов является обязательным для конструктора форм Windows.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().

    End Sub
    ''' <summary>
    ''' Возвращает наименование объекта.
    ''' </summary>
    Private Function GetName() As String
        ' Builds one stored-procedure command whose name and extra parameters depend on _type,
        ' reads the first row returned, and composes the caption from kind-specific columns. On
        ' any read failure it keeps the current caption by returning Me.Text.
        Dim CMD As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("", CommandType.StoredProcedure)
        CMD.Parameters.AddWithValue("@BANK_ID", _bankID)
        Select Case _type
            Case MDI.MDIForm.UpolnomB : CMD.CommandText = "dbo.UPOLNOMB_SEL_BY_ID" : CMD.Parameters.AddWithValue("@UPOLNOMB_ID", _upolnombID)
            ' Only the client lookup also passes the current user's UID alongside the bank and
            ' client numbers.
            Case MDI.MDIForm.Residents : CMD.CommandText = "dbo.RESIDENTS_SELECT_BY_ID" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            Case MDI.MDIForm.UpolnomR : CMD.CommandText = "dbo.UPOLNOMR_SEL_BY_ID" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@UPOLNOMR_ID", _upolnomrID)
            Case MDI.MDIForm.InPart : CMD.CommandText = "dbo.IN_PART_SEL_BY_ID" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@PARTNER_ID", _partnerID)
            Case MDI.MDIForm.InPartBanks : CMD.CommandText = "dbo.IN_PART_BANKS_SELECT_BY_ID" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@PARTNER_ID", _partnerID) : CMD.Parameters.AddWithValue("@IN_PART_BANK_ID", _partnerBankID)
            Case MDI.MDIForm.Scheta : CMD.CommandText = "dbo.SCHET_SELECT_BY_ID" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@SCHET_ID", _schetID)
            Case MDI.MDIForm.ThirdParty : CMD.CommandText = "dbo.THIRD_PARTY_SELECT_BY_ID" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@THIRD_PARTY_ID", _thirdPartyID)
            Case MDI.MDIForm.Dogovor : CMD.CommandText = "dbo.DOGOVOR_SELECT_BY_NPP" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@DOG_ID", _dogovorID) : CMD.Parameters.AddWithValue("@DOG_NPP", _dogovorNPP)
            Case MDI.MDIForm.UK : CMD.CommandText = "dbo.PS_SELECT_BY_ID" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@PS_ID", _ukID)
            Case MDI.MDIForm.Oplata : CMD.CommandText = "dbo.OPLATA_SEL_BY_ID" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@OPL_ID", _oplataID)
            Case MDI.MDIForm.VO : CMD.CommandText = "dbo.SPR_VAL_OPR_SELECT_NPP" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@VO_ID", _voID)
            Case MDI.MDIForm.PD : CMD.CommandText = "dbo.SPR_CONFIRM_SELECT_PD_BY_ID" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@PD_ID", _pdID)
            Case MDI.MDIForm.GraficFiles : CMD.CommandText = "dbo.GRAFIC_FILES_SELECT_BY_ID" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@FILES_ID", _graficID)
            ' The constructor admits the same thirteen kinds handled here, so this branch is
            ' reached only if those two lists drift apart.
            Case Else : Throw New ArgumentOutOfRangeException("type", "Неизвестный тип объекта: " & CStr(_type))
        End Select

        Dim RESULT As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(CMD)
        ' On a failed query an error box is shown and the existing caption is returned, so the
        ' form still opens with whatever title it had before.
        If RESULT.Status <> ExecuteCommandStatus.SUCCEEDED Then
            BCCAS.Message.Error("Ошибка чтения информации об объекте.", RESULT.Error, "Журнал событий")
            Return Me.Text
        Else
            ' An empty result means the object no longer exists in the system. The user is told
            ' so, yet the log rows already loaded stay on screen.
            If RESULT.DT.Rows.Count = 0 Then
                BCCAS.Message.Error("Сведения об объекте были удалены из системы.", RESULT.Error, "Журнал событий")
                Return Me.Text
            End If
            ' Only the first row is used; if the procedure returns several, the rest are ignored.
            Dim row As DataRow = RESULT.DT.Rows(0)
            Select Case _type
                Case MDI.MDIForm.UpolnomB : Return "Журнал событий по Уполномоченному лицу Банка  -  " & row("FIO")
                Case MDI.MDIForm.Residents : Return "Журнал событий по Клиенту Банка  -  " & row("NAMER_FOR_LIST")
                Case MDI.MDIForm.UpolnomR : Return "Журнал событий по Уполномоченному лицу Клиента Банка  -  " & row("FIO")
                Case MDI.MDIForm.Scheta : Return "Журнал событий по Счёту  -  " & row("N_SCHET")
                Case MDI.MDIForm.InPart : Return "Журнал событий по Иностранному Контрагенту  -  " & row("NAMEP")
                Case MDI.MDIForm.InPartBanks : Return "Журнал событий по Банку Иностранного Контрагента  -  " & row("NAMEB")
                Case MDI.MDIForm.ThirdParty : Return "Журнал событий по Третьему лицу  -  " & row("NAME")
                Case MDI.MDIForm.Dogovor
                    ' A null N_DOPSOGL means the row is the main contract rather than a
                    ' supplementary agreement. VID_KONTR values "5" and "6" are titled as a
                    ' Договор, and any other value as a Контракт. The quoted dots in the date
                    ' format are written literally between day, month and four-digit year.
                    If IsDBNull(row("N_DOPSOGL")) Then
                        Return _
                            String.Format("Журнал событий по {0}  -  № {1} от {2:dd'.'MM'.'yyyy}", If(row("VID_KONTR") = "5" Or row("VID_KONTR") = "6", "Договору", "Контракту"), row("N_KONTR"),
                                          row("D_KONTR"))
                    Else
                        ' For a supplementary agreement the title names both the parent contract
                        ' and the agreement. If D_DOPSOGL is null, an empty string is passed; a
                        ' string ignores the date format specifier, so the agreement date is
                        ' simply left blank.
                        Return _
                            String.Format(
                                      "Журнал событий по доп. соглашению к {0}  -  {1} № {2} от {3:dd'.'MM'.'yyyy}  доп. соглашение № {4} от {5:dd'.'MM'.'yyyy}",
                                      If(row("VID_KONTR") = "5" Or row("VID_KONTR") = "6", "Договору", "Контракту"), If(row("VID_KONTR") = "5" Or row("VID_KONTR") = "6", "Договор", "Контракт"), row("N_KONTR"),
                                      row("D_KONTR"), row("N_DOPSOGL"), If(IsDBNull(row("D_DOPSOGL")), "", CDate(row("D_DOPSOGL"))))
                    End If
                ' PRIZ_138 equal to "2" labels the record УК; every other value labels it ПС.
                Case MDI.MDIForm.UK : Return String.Format("Журнал событий по {0}  -  {1}", If(row("PRIZ_138") = "2", "УК", "ПС"), row("N_PS"))
                Case MDI.MDIForm.Oplata : Return String.Format("Журнал событий по Платежу  -  № {0} от {1:dd'.'MM'.'yyyy}", row("NPP"), row("D_REFER"))
                Case MDI.MDIForm.VO : Return String.Format("Журнал событий по Валютной операции  -  СВО № {0} от {1:dd'.'MM'.'yyyy}  строка № {2}", row("SPR_ID"), row("D_PRED"), row("NPP"))
                Case MDI.MDIForm.PD : Return String.Format("Журнал событий по Подтверждающему документу  -  № {0} от {1:dd'.'MM'.'yyyy}", row("N_GTD"), row("D_DOC"))
                Case MDI.MDIForm.GraficFiles : Return "Журнал событий по Электронной копии документа  -  " & row("NAME_PATH_URL")
                Case Else : Throw New ArgumentOutOfRangeException("type", "Неизвестный тип объекта: " & CStr(_type))
            End Select
        End If
    End Function

    ''' <summary>
    ''' Every optional identifier defaults to 0, and callers pass only those the chosen kind uses.
    ''' For example, the contract kind needs residentID, dogovorID and dogovorNPP besides bankID.
    ''' </summary>
    Public Sub New(type As MDI.MDIForm, bankID As Integer, Optional upolnombID As Integer = Nothing, Optional residentID As Integer = Nothing, Optional upolnomrID As Integer = Nothing, Optional schetID As Integer = Nothing, Optional partnerID As Integer = Nothing, Optional partnerBankID As Integer = Nothing, Optional thirdPartyID As Integer = Nothing, Optional dogovorID As Integer = Nothing, Optional dogovorNPP As Integer = Nothing, Optional ukID As Integer = Nothing, Optional oplataID As Integer = Nothing, Optional voID As Integer = Nothing, Optional pdID As Integer = Nothing, Optional graficID As Integer = Nothing, Optional rubID As Integer = Nothing, Optional rubNPP As Integer = Nothing)
        ' Этот вызов является обязательным для конструктора форм Windows.
        InitializeComponent()
        ' Rejects any kind outside the thirteen supported before any field is set, so RefreshLog
        ' and GetName never see an unhandled value.
        If Not ({MDI.MDIForm.UpolnomB, MDI.MDIForm.Residents, MDI.MDIForm.UpolnomR, MDI.MDIForm.Scheta, MDI.MDIForm.InPart, MDI.MDIForm.InPartBanks, MDI.MDIForm.ThirdParty, MDI.MDIForm.Dogovor, MDI.MDIForm.UK, MDI.MDIForm.Oplata, MDI.MDIForm.PD, MDI.MDIForm.VO, MDI.MDIForm.GraficFiles}.Contains(type)) Then
            Throw New ArgumentException("Недопустимый тип объекта: " & CStr(type) & ".", "type")
        End If
        _type = type
        _bankID = bankID
        _upolnombID = upolnombID
        _residentID = residentID
        _upolnomrID = upolnomrID
        _schetID = schetID
        _partnerID = partnerID
        _partnerBankID = partnerBankID
        _thirdPartyID = thirdPartyID
        _dogovorID = dogovorID
        _dogovorNPP = dogovorNPP
        _ukID = ukID
        _oplataID = oplataID
        _voID = voID
        _pdID = pdID
        _rubID = rubID
        _rubNPP = rubNPP
        _graficID = graficID
        ' Loading happens inside the constructor, so a database failure surfaces as an error box
        ' during construction. Labels are bolded and CanShow raised only after a successful load.
        If RefreshLog() Then
            Common.SetLabelsBold(Me)
            CanShow = True
        End If
    End Sub

    ''' <summary>
    ''' Обновляет журнал событий.
    ''' </summary>
    Private Function RefreshLog() As Boolean

        ' The command starts with an empty name, which each branch below sets. The shared @BANK_ID
        ' is added before the switch so every procedure gets it.
        Dim CMD As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("", CommandType.StoredProcedure)
        CMD.Parameters.AddWithValue("@BANK_ID", _bankID)
        ' Parameter sets mirror those in GetName, except that the client log does not receive the
        ' user's UID.
        Select Case _type
            Case MDI.MDIForm.UpolnomB : CMD.CommandText = "dbo.LOG_UPOLNOMB_SELECT" : CMD.Parameters.AddWithValue("@UPOLNOMB_ID", _upolnombID)
            Case MDI.MDIForm.Residents : CMD.CommandText = "dbo.LOG_RESIDENTS_SELECT" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID)
            Case MDI.MDIForm.UpolnomR : CMD.CommandText = "dbo.LOG_UPOLNOMR_SELECT" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@UPOLNOMR_ID", _upolnomrID)
            Case MDI.MDIForm.InPart : CMD.CommandText = "dbo.LOG_IN_PART_SELECT" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@PARTNER_ID", _partnerID)
            Case MDI.MDIForm.InPartBanks : CMD.CommandText = "dbo.LOG_IN_PART_BANKS_SELECT" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@PARTNER_ID", _partnerID) : CMD.Parameters.AddWithValue("@IN_PART_BANK_ID", _partnerBankID)
            Case MDI.MDIForm.Scheta : CMD.CommandText = "dbo.LOG_SCHET_SELECT" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@SCHET_ID", _schetID)
            Case MDI.MDIForm.ThirdParty : CMD.CommandText = "dbo.LOG_THIRD_PARTY_SELECT" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@THIRD_PARTY_ID", _thirdPartyID)
            Case MDI.MDIForm.Dogovor : CMD.CommandText = "dbo.LOG_DOGOVOR_SELECT" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@DOG_ID", _dogovorID) : CMD.Parameters.AddWithValue("@DOG_NPP", _dogovorNPP)
            Case MDI.MDIForm.UK : CMD.CommandText = "dbo.LOG_PS_SELECT" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@PS_ID", _ukID)
            Case MDI.MDIForm.Oplata : CMD.CommandText = "dbo.LOG_OPLATA_SELECT" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@OPL_ID", _oplataID)
            Case MDI.MDIForm.VO : CMD.CommandText = "dbo.LOG_SPR_VAL_OPR_SELECT" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@VO_ID", _voID)
            Case MDI.MDIForm.PD : CMD.CommandText = "dbo.LOG_PD_SELECT" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@PD_ID", _pdID)
            Case MDI.MDIForm.GraficFiles : CMD.CommandText = "dbo.LOG_GRAFIC_FILE_SELECT" : CMD.Parameters.AddWithValue("@RESIDENT_ID", _residentID) : CMD.Parameters.AddWithValue("@FILES_ID", _graficID)
        End Select

        Dim RESULT As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(CMD)
        ' Returns False without touching the grid or caption, so a failed refresh leaves the
        ' previously loaded rows visible.
        If RESULT.Status <> ExecuteCommandStatus.SUCCEEDED Then
            BCCAS.Message.Error("Ошибка чтения информации из Журнала событий.", RESULT.Error, "Журнал событий")
            Return False
        End If

        ' The grid is filled before the caption is requested, so a failure inside GetName still
        ' leaves the log rows shown.
        Me.gridLOG.UpdateDataSource(RESULT.DT, RowSelect.Multiple, Nothing)
        ' The caption is rebuilt on every refresh, so a renamed object shows its new name after
        ' the refresh button is pressed.
        Me.Text = GetName()
        Return True

    End Function

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' The result is ignored here; on failure RefreshLog has already shown the error and left
        ' the old data in place.
        RefreshLog()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Closes without writing anything back, as the form only displays data.
        Me.Close()
    End Sub

End Class
