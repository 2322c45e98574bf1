' Validates the payment form before an operation proceeds, running a fixed sequence of soft checks
' over its controls and returning a Boolean. Each check that finds a missing or superfluous value
' shows an OK/Cancel warning through MsgBox. OK moves on to the next check; any other answer
' selects the relevant tab page, focuses the offending control and returns False, so later checks
' are skipped. The first group runs only when Exist402() returns True, the sum-dependent group is
' driven by the result of CheckNeedPrimUslug(), and the final checks on the goods country and on
' the assignment fields run in every case.
Imports BCCAS.Common
Imports BCCAS.MsgBox
Imports BCCAS.Models
Imports ClosedXML.Excel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports BCCAS.Services

Partial Public Class FrmOplataD
    Inherits Form

#Region "CheckFill402"
    ''' <summary>
    ''' Returns True when no check fires or the user accepts every warning with OK, and returns
    ''' False at the first declined warning. The order of the checks decides which control gets
    ''' focus when several fields are wrong at once.
    ''' </summary>
    Private Function CheckFill402() As Boolean
        ' The checks on direction, value date, first-payment fields, currency code and currency
        ' sum apply only when Exist402() returns True; otherwise control goes straight to the
        ' sum-dependent block.
        If Exist402() Then
            ' Text is trimmed in every check, so a field holding only spaces counts as empty.
            If cmbVID_DIRECTION.Text.Trim.Length = 0 Then
                If MsgBox("Отсутствует направление платежа." & vbCrLf &
                          vbCrLf &
                          "Продолжить выполнение операции?" & vbCrLf,
                          vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                    ' The page holding the field is selected before Focus is called, because a
                    ' control on an unselected tab page is not visible and cannot take focus.
                    tabOPLATA_D.SelectedTab = tabUSLUGI
                    cmbVID_DIRECTION.Focus()
                    Return False
                End If
            End If

            If tbD_VAL.Text.Trim.Length = 0 Then
                If MsgBox("Отсутствует дата валютирования (дата зачисления (списания) денежных средств на корреспондентский счёт)." & vbCrLf &
                          vbCrLf &
                          "Продолжить выполнение операции?" & vbCrLf,
                          vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                    tabOPLATA_D.SelectedTab = tabUSLUGI
                    tbD_VAL.Focus()
                    Return False
                End If
            End If

            ' The first-payment checks run only for enabled controls, so whatever disables these
            ' fields also silences these warnings. Operation codes 35030 and 35040 are excluded
            ' here and handled by the paired checks further down.
            If tbD_REFER_FIRST.Enabled Then
                If tbD_REFER_FIRST.Text.Trim.Length = 0 And cmbKODOP.Text.Trim <> "35030" And cmbKODOP.Text.Trim <> "35040" Then
                    If MsgBox("Отсутствует дата первоначального платежа (зачисления)." & vbCrLf &
                              vbCrLf &
                              "Продолжить выполнение операции?" & vbCrLf,
                              vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                        tabOPLATA_D.SelectedTab = tabUSLUGI
                        tbD_REFER_FIRST.Focus()
                        Return False
                    End If
                End If
            End If

            If cmbVID_DIRECTION_FIRST.Enabled Then
                If cmbVID_DIRECTION_FIRST.Text.Trim.Length = 0 And cmbKODOP.Text.Trim <> "35030" And cmbKODOP.Text.Trim <> "35040" Then
                    If MsgBox("Отсутствует направление первоначального платежа (зачисления)." & vbCrLf &
                              vbCrLf &
                              "Продолжить выполнение операции?" & vbCrLf,
                              vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                        tabOPLATA_D.SelectedTab = tabUSLUGI
                        cmbVID_DIRECTION_FIRST.Focus()
                        Return False
                    End If
                End If
            End If

            If cmbKODOP_FIRST.Enabled Then
                ' The first-payment operation code is demanded only when the value date falls
                ' inside the range hard-coded below, with both sides compared through
                ' FormatDateForEqual. VB's And evaluates every operand, so
                ' FormatDateForEqual(tbD_VAL.Text) is called even when cmbKODOP_FIRST is already
                ' filled.
                If cmbKODOP_FIRST.Text.Trim.Length = 0 And
                        FormatDateForEqual(tbD_VAL.Text) >= FormatDateForEqual("01.07.2016") And
                        FormatDateForEqual(tbD_VAL.Text) < FormatDateForEqual("01.01.2017") And
                        cmbKODOP.Text.Trim <> "35030" And
                        cmbKODOP.Text.Trim <> "35040" Then
                    If MsgBox("Отсутствует код вида валютной операции первоначального платежа (зачисления)." & vbCrLf &
                              vbCrLf &
                              "Продолжить выполнение операции?" & vbCrLf,
                              vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                        tabOPLATA_D.SelectedTab = tabUSLUGI
                        cmbKODOP_FIRST.Focus()
                        Return False
                    End If
                End If
            End If

            ' For codes 35030 and 35040 the three first-payment fields are all-or-nothing: leaving
            ' all of them empty passes, but filling any one makes the others required. Example:
            ' cmbKODOP is 35030, cmbVID_DIRECTION_FIRST holds 1 and tbD_REFER_FIRST is empty, so
            ' this warning fires and focus lands on the date.
            If tbD_REFER_FIRST.Enabled And cmbVID_DIRECTION_FIRST.Enabled And cmbKODOP_FIRST.Enabled Then
                If (cmbKODOP.Text.Trim = "35030" Or cmbKODOP.Text.Trim = "35040") Then
                    If tbD_REFER_FIRST.Text.Trim.Length = 0 And (cmbVID_DIRECTION_FIRST.Text.Trim.Length > 0 Or cmbKODOP_FIRST.Text.Trim.Length > 0) Then
                        If MsgBox("Отсутствует дата первоначального платежа (зачисления)." & vbCrLf &
                                  vbCrLf &
                                  "Продолжить выполнение операции?" & vbCrLf,
                                  vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                            tabOPLATA_D.SelectedTab = tabUSLUGI
                            tbD_REFER_FIRST.Focus()
                            Return False
                        End If
                    End If
                End If
            End If

            ' Same all-or-nothing rule for the first-payment direction, triggered when the date or
            ' the first operation code is filled.
            If tbD_REFER_FIRST.Enabled And cmbVID_DIRECTION_FIRST.Enabled And cmbKODOP_FIRST.Enabled Then
                If (cmbKODOP.Text.Trim = "35030" Or cmbKODOP.Text.Trim = "35040") Then
                    If cmbVID_DIRECTION_FIRST.Text.Trim.Length = 0 And (tbD_REFER_FIRST.Text.Trim.Length > 0 Or cmbKODOP_FIRST.Text.Trim.Length > 0) Then
                        If MsgBox("Отсутствует направление первоначального платежа (зачисления)." & vbCrLf &
                                  vbCrLf &
                                  "Продолжить выполнение операции?" & vbCrLf,
                                  vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                            tabOPLATA_D.SelectedTab = tabUSLUGI
                            cmbVID_DIRECTION_FIRST.Focus()
                            Return False
                        End If
                    End If
                End If
            End If

            ' The first operation code joins the all-or-nothing group only inside the same
            ' hard-coded value-date range. Outside it, a filled date and direction with an empty
            ' code pass without a prompt.
            If tbD_REFER_FIRST.Enabled And cmbVID_DIRECTION_FIRST.Enabled And cmbKODOP_FIRST.Enabled Then
                If (cmbKODOP.Text.Trim = "35030" Or cmbKODOP.Text.Trim = "35040") Then
                    If cmbKODOP_FIRST.Text.Trim.Length = 0 And
                            FormatDateForEqual(tbD_VAL.Text) >= FormatDateForEqual("01.07.2016") And
                            FormatDateForEqual(tbD_VAL.Text) < FormatDateForEqual("01.01.2017") And
                            (tbD_REFER_FIRST.Text.Trim.Length > 0 Or cmbVID_DIRECTION_FIRST.Text.Trim.Length > 0) Then
                        If MsgBox("Отсутствует код вида валютной операции первоначального платежа (зачисления)." & vbCrLf &
                                  vbCrLf &
                                  "Продолжить выполнение операции?" & vbCrLf,
                                  vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                            tabOPLATA_D.SelectedTab = tabUSLUGI
                            cmbKODOP_FIRST.Focus()
                            Return False
                        End If
                    End If
                End If
            End If

            ' The currency code sits on tabOPLATA, so this is the one warning in the method that
            ' selects that page instead of tabUSLUGI.
            If cmbKOD_VAL.Text.Trim.Length = 0 Then
                If MsgBox("Отсутствует код валюты корреспондентского счёта." & vbCrLf &
                          vbCrLf &
                          "Продолжить выполнение операции?" & vbCrLf,
                          vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                    tabOPLATA_D.SelectedTab = tabOPLATA
                    cmbKOD_VAL.Focus()
                    Return False
                End If
            End If

            ' An empty currency sum also means the sum-dependent block below is skipped, because
            ' that block requires tbSUM_VAL to hold text.
            If tbSUM_VAL.Text.Trim.Length = 0 Then
                If MsgBox("Отсутствует сумма в валюте корреспондентского счёта." & vbCrLf &
                          vbCrLf &
                          "Продолжить выполнение операции?" & vbCrLf,
                          vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                    tabOPLATA_D.SelectedTab = tabUSLUGI
                    tbSUM_VAL.Focus()
                    Return False
                End If
            End If
        End If

        ' Runs whether or not Exist402() returned True. It needs a currency sum, an empty
        ' first-payment date, and either a service kind or a goods operation code.
        ' CheckNeedPrimUslug() then chooses the branch that demands extra details (1) or the
        ' branch that questions them (0); any other return value skips both.
        If tbSUM_VAL.Text.Trim.Length > 0 And tbD_REFER_FIRST.Text.Trim.Length = 0 And (cmbVID_USLUG.Text.Trim.Length > 0 Or cmbF402_KODOP.Text.Trim.Length > 0) Then
            Select Case CheckNeedPrimUslug()
                Case 1
                    ' The message wording follows the goods code: the goods short name when
                    ' cmbF402_KODOP is filled, the payment purpose otherwise. IIf returns Object,
                    ' which is converted to String on assignment.
                    Dim mSpec As String = IIf(cmbF402_KODOP.Text.Trim.Length > 0, "краткое наименование товара", "назначение платежа")

                    ' Case 1 tests each requirement in turn; each applies to its own set of
                    ' service codes, and the first declined warning ends the method.
                    If tbPRIM_USL.Text.Trim.Length = 0 Then
                        If MsgBox("Превышен допустимый лимит суммы платежа." & vbCrLf &
                                  "Необходимо указать " & mSpec & "." & vbCrLf &
                                  vbCrLf &
                                  "Продолжить выполнение операции?" & vbCrLf,
                                  vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                            tabOPLATA_D.SelectedTab = tabUSLUGI
                            tbPRIM_USL.Focus()
                            Return False
                        End If
                    End If

                    ' These service codes and the СТР goods code need both tbPRIM1 and tbPRIM2, so
                    ' a single empty field is enough to warn. Codes are matched against these
                    ' literals after trimming; any other text falls through.
                    If (cmbVID_USLUG.Text.Trim = "51" Or cmbVID_USLUG.Text.Trim = "51a" Or
                        cmbVID_USLUG.Text.Trim = "7112" Or cmbVID_USLUG.Text.Trim = "7123" Or
                        cmbVID_USLUG.Text.Trim = "7212" Or cmbVID_USLUG.Text.Trim = "7222" Or
                        cmbVID_USLUG.Text.Trim = "732" Or cmbVID_USLUG.Text.Trim = "700а" Or
                        cmbF402_KODOP.Text.Trim = "СТР") And
                        (tbPRIM1.Text.Trim.Length = 0 Or tbPRIM2.Text.Trim.Length = 0) Then
                        ' Codes 51, 51a and СТР ask for the construction site name and its
                        ' location; the remaining codes in the list ask for the cargo departure
                        ' and destination points.
                        Dim mSpec2 As String = IIf(cmbVID_USLUG.Text.Trim = "51" Or cmbVID_USLUG.Text.Trim = "51a" Or cmbF402_KODOP.Text.Trim = "СТР",
                                         "Необходимо указать наименование строительного объекта (строительной площадки) и местонахождение строительного объекта (строительной площадки).",
                                         "Необходимо указать пункт отправления и пункт назначения груза.")

                        If MsgBox("Превышен допустимый лимит суммы платежа." & vbCrLf & mSpec2 & vbCrLf &
                                  vbCrLf &
                                  "Продолжить выполнение операции?" & vbCrLf,
                                  vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                            tabOPLATA_D.SelectedTab = tabUSLUGI
                            ' Focus goes to tbPRIM1 when it is empty, otherwise to tbPRIM2, so the
                            ' first missing field is the one shown.
                            If tbPRIM1.Text.Trim.Length = 0 Then tbPRIM1.Focus() Else tbPRIM2.Focus()
                            Return False
                        End If
                    End If

                    ' Code 82 needs only tbPRIM1, which the message asks to hold the location of
                    ' the leased object.
                    If cmbVID_USLUG.Text.Trim = "82" And tbPRIM1.Text.Trim.Length = 0 Then
                        If MsgBox("Превышен допустимый лимит суммы платежа." & vbCrLf &
                                  "Необходимо указать место нахождения арендуемого объекта." & vbCrLf &
                                  vbCrLf &
                                  "Продолжить выполнение операции?" & vbCrLf,
                                  vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                            tabOPLATA_D.SelectedTab = tabUSLUGI
                            tbPRIM1.Focus()
                            Return False
                        End If
                    End If

                    ' The contract-related codes need tbPRIM1. The base message asks only for the
                    ' contract subject; for the Дг codes it is widened when D_VALIs181I holds for
                    ' the value date.
                    If (cmbVID_USLUG.Text.Trim = "УР_Пр" Or cmbVID_USLUG.Text.Trim = "УН_Пр" Or
                        cmbVID_USLUG.Text.Trim = "УР_Дг" Or cmbVID_USLUG.Text.Trim = "УН_Дг") And
                        tbPRIM1.Text.Trim.Length = 0 Then

                        Dim mDogSpec As String = "Необходимо указать Краткое наименование предмета договора."

                        ' The date passed on is tbD_VAL when filled, else gBaseDate formatted as
                        ' dd.MM.yyyy, so an empty value date still yields a date string. IIf
                        ' evaluates both branches, so Format(gBaseDate, ...) runs either way.
                        If (cmbVID_USLUG.Text.Trim = "УР_Дг" Or cmbVID_USLUG.Text.Trim = "УН_Дг") And
                            D_VALIs181I(IIf(tbD_VAL.Text.Trim.Length > 0, tbD_VAL.Text.Trim, Format(gBaseDate, "dd.MM.yyyy"))) Then

                            mDogSpec = "Необходимо указать Краткое наименование предмета договора, номер и дату"
                            ' The suffix is appended only when D_VALIs181I_5986U is also true for
                            ' the same date; otherwise IIf adds an empty string.
                            mDogSpec &= IIf(D_VALIs181I_5986U(IIf(tbD_VAL.Text.Trim.Length > 0, tbD_VAL.Text.Trim, Format(gBaseDate, "dd.MM.yyyy"))), ", № УК (при наличии)", "")
                        End If

                        If MsgBox("Превышен допустимый лимит суммы платежа." & vbCrLf & mDogSpec & vbCrLf &
                                  vbCrLf &
                                  "Продолжить выполнение операции?" & vbCrLf,
                                  vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                            tabOPLATA_D.SelectedTab = tabUSLUGI
                            tbPRIM1.Focus()
                            Return False
                        End If
                    End If

                    ' For the Кр codes the field is required only when D_VALIs181I holds. With it
                    ' false these codes pass even with tbPRIM1 empty, unlike the Пр and Дг codes
                    ' above.
                    If (cmbVID_USLUG.Text.Trim = "УР_Кр" Or cmbVID_USLUG.Text.Trim = "УН_Кр") And
                        D_VALIs181I(IIf(tbD_VAL.Text.Trim.Length > 0, tbD_VAL.Text.Trim, Format(gBaseDate, "dd.MM.yyyy"))) And
                        tbPRIM1.Text.Trim.Length = 0 Then

                        Dim mDogSpec As String = "Необходимо указать Краткое наименование предмета договора, номер и дату"
                        mDogSpec &= IIf(D_VALIs181I_5986U(IIf(tbD_VAL.Text.Trim.Length > 0, tbD_VAL.Text.Trim, Format(gBaseDate, "dd.MM.yyyy"))), ", № УК (при наличии)", "")

                        If MsgBox("Превышен допустимый лимит суммы платежа." & vbCrLf & mDogSpec & vbCrLf &
                                  vbCrLf &
                                  "Продолжить выполнение операции?" & vbCrLf,
                                  vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                            tabOPLATA_D.SelectedTab = tabUSLUGI
                            tbPRIM1.Focus()
                            Return False
                        End If
                    End If

                    'Если Поставка * И не заполнено поле с целью покупки продажи"
                    If cmbF402_KODOP.Text.Trim = "ПРЧ" And tbPRIM1.Text.Trim.Length = 0 Then
                        ' tbPRIM1 is the same field the service-code checks above use, so its
                        ' meaning depends on which code is selected.
                        If MsgBox("Превышен допустимый лимит суммы платежа." & vbCrLf &
                                  "Необходимо указать Цель покупки (продажи) товара ." & vbCrLf &
                                  vbCrLf &
                                  "Продолжить выполнение операции?" & vbCrLf,
                                  vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                            tabOPLATA_D.SelectedTab = tabUSLUGI
                            tbPRIM1.Focus()
                            Return False
                        End If
                    End If
                ' Case 0 mirrors Case 1 in reverse: each warning fires when a detail field is
                ' filled although the sum limit is not exceeded, and OK keeps the extra text as it
                ' is.
                Case 0
                    If tbPRIM_USL.Text.Trim.Length > 0 Then
                        Dim mSpec As String = IIf(cmbF402_KODOP.Text.Trim.Length > 0, "краткое наименование товара", "назначение платежа")

                        If MsgBox("Допустимый лимит суммы платежа не превышен." & vbCrLf &
                                  "Указывать " & mSpec & " не нужно." & vbCrLf &
                                  vbCrLf &
                                  "Продолжить выполнение операции?" & vbCrLf,
                                  vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                            tabOPLATA_D.SelectedTab = tabUSLUGI
                            tbPRIM_USL.Focus()
                            Return False
                        End If
                    End If

                    ' Same code list as in Case 1, but here text in either tbPRIM1 or tbPRIM2
                    ' triggers the warning.
                    If (cmbVID_USLUG.Text.Trim = "51" Or cmbVID_USLUG.Text.Trim = "51a" Or
                        cmbVID_USLUG.Text.Trim = "7112" Or cmbVID_USLUG.Text.Trim = "7123" Or
                        cmbVID_USLUG.Text.Trim = "7212" Or cmbVID_USLUG.Text.Trim = "7222" Or
                        cmbVID_USLUG.Text.Trim = "732" Or cmbVID_USLUG.Text.Trim = "700а" Or
                        cmbF402_KODOP.Text.Trim = "СТР") And
                        (tbPRIM1.Text.Trim.Length > 0 Or tbPRIM2.Text.Trim.Length > 0) Then
                        Dim mSpec2 As String = IIf(cmbVID_USLUG.Text.Trim = "51" Or cmbVID_USLUG.Text.Trim = "51a" Or cmbF402_KODOP.Text.Trim = "СТР",
                                         "Указывать наименование строительного объекта (строительной площадки) и местонахождение строительного объекта (строительной площадки) не нужно.",
                                         "Указывать пункт отправления и пункт назначения груза не нужно.")

                        If MsgBox("Допустимый лимит суммы платежа не превышен." & vbCrLf & mSpec2 & vbCrLf &
                                  vbCrLf &
                                  "Продолжить выполнение операции?" & vbCrLf,
                                  vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                            tabOPLATA_D.SelectedTab = tabUSLUGI
                            ' Focus goes to tbPRIM1 if it holds text, otherwise to tbPRIM2, so the
                            ' first superfluous field is the one shown.
                            If tbPRIM1.Text.Trim.Length > 0 Then tbPRIM1.Focus() Else tbPRIM2.Focus()
                            Return False
                        End If
                    End If

                    If cmbVID_USLUG.Text.Trim = "82" And tbPRIM1.Text.Trim.Length > 0 Then
                        If MsgBox("Допустимый лимит суммы платежа не превышен." & vbCrLf &
                                  "Указывать место нахождения арендуемого объекта не нужно." & vbCrLf &
                                  vbCrLf &
                                  "Продолжить выполнение операции?" & vbCrLf,
                                  vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                            tabOPLATA_D.SelectedTab = tabUSLUGI
                            tbPRIM1.Focus()
                            Return False
                        End If
                    End If

                    If cmbF402_KODOP.Text.Trim = "ПРЧ" And tbPRIM1.Text.Trim.Length > 0 Then
                        If MsgBox("Допустимый лимит суммы платежа не превышен." & vbCrLf &
                                  "Указывать с какой целью осуществляется покупка (продажа) товаров не нужно." & vbCrLf &
                                  vbCrLf &
                                  "Продолжить выполнение операции?" & vbCrLf,
                                  vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                            tabOPLATA_D.SelectedTab = tabUSLUGI
                            tbPRIM1.Focus()
                            Return False
                        End If
                    End If

                    If (cmbVID_USLUG.Text.Trim = "УР_Пр" Or cmbVID_USLUG.Text.Trim = "УН_Пр" Or
                        cmbVID_USLUG.Text.Trim = "УР_Дг" Or cmbVID_USLUG.Text.Trim = "УН_Дг") And
                        tbPRIM1.Text.Trim.Length > 0 Then

                        Dim mDogSpec As String = "Указывать Краткое наименование предмета договора не нужно."

                        If (cmbVID_USLUG.Text.Trim = "УР_Дг" Or cmbVID_USLUG.Text.Trim = "УН_Дг") And
                            D_VALIs181I(IIf(tbD_VAL.Text.Trim.Length > 0, tbD_VAL.Text.Trim, Format(gBaseDate, "dd.MM.yyyy"))) Then

                            ' Builds the same widened wording as Case 1 in one expression, with
                            ' the optional suffix placed before the closing phrase.
                            mDogSpec = "Указывать Краткое наименование предмета договора, номер и дату" & IIf(D_VALIs181I_5986U(IIf(tbD_VAL.Text.Trim.Length > 0, tbD_VAL.Text.Trim, Format(gBaseDate, "dd.MM.yyyy"))), ", № УК (при наличии)", "") & " не нужно."
                        End If

                        If MsgBox("Допустимый лимит суммы платежа не превышен." & vbCrLf & mDogSpec & vbCrLf &
                                  vbCrLf &
                                  "Продолжить выполнение операции?" & vbCrLf,
                                  vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                            tabOPLATA_D.SelectedTab = tabUSLUGI
                            tbPRIM1.Focus()
                            Return False
                        End If
                    End If

                    ' As in Case 1, the Кр codes are considered only when D_VALIs181I holds for
                    ' the value date, or for gBaseDate when the value date is empty.
                    If (cmbVID_USLUG.Text.Trim = "УР_Кр" Or cmbVID_USLUG.Text.Trim = "УН_Кр") And
                        D_VALIs181I(IIf(tbD_VAL.Text.Trim.Length > 0, tbD_VAL.Text.Trim, Format(gBaseDate, "dd.MM.yyyy"))) And
                        tbPRIM1.Text.Trim.Length > 0 Then

                        If MsgBox("Допустимый лимит суммы платежа не превышен." & vbCrLf &
                                  "Указывать Краткое наименование предмета договора, номер и дату" & IIf(D_VALIs181I_5986U(IIf(tbD_VAL.Text.Trim.Length > 0, tbD_VAL.Text.Trim, Format(gBaseDate, "dd.MM.yyyy"))), ", № УК (при наличии)", "") & " не нужно." & vbCrLf &
                                  vbCrLf &
                                  "Продолжить выполнение операции?" & vbCrLf,
                                  vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                            tabOPLATA_D.SelectedTab = tabUSLUGI
                            tbPRIM1.Focus()
                            Return False
                        End If
                    End If
            End Select

        End If

        'далее не зависимо от суммы платежа
        If cmbF402_KODOP.Text.Trim.Length > 0 Then
            ' Runs for any goods operation code, whatever the sum or the branch taken above. Only
            ' direction values 1 and 2 require the country code; an empty or different direction
            ' passes.
            If (cmbVID_DIRECTION.Text.Trim = "1" Or cmbVID_DIRECTION.Text.Trim = "2") And cmbPRIM_KODS.Text.Trim.Length = 0 Then
                If MsgBox("Необходимо указать код страны, на территории которой осуществлялась покупка (продажа) товара." & vbCrLf &
                          "Продолжить выполнение операции?" & vbCrLf,
                           vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                    tabOPLATA_D.SelectedTab = tabUSLUGI
                    cmbPRIM_KODS.Focus()
                    Return False
                End If
            End If
        End If

        'Поле "ВИД УСЛУГИ : УСТУПКА"
        If IsVID_USLUG_USTUPKA() Then
            ' Each assignment predicate is tested on its own, so after one prompt is accepted the
            ' next one can still fire.
            If tbPRIM2.Text.Trim.Length = 0 Then
                If MsgBox("Необходимо указать Краткое наименование должника (кредитора)." & vbCrLf &
                          "Продолжить выполнение операции?" & vbCrLf,
                           vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                    tabOPLATA_D.SelectedTab = tabUSLUGI
                    tbPRIM2.Focus()
                    Return False

                End If
            End If
        End If

        ' A missing country code of the non-resident debtor (creditor) triggers this warning.
        If IsVID_USLUG_USTUPKA_N() Then
            If cmbPRIM_KODS_DOLG.Text.Trim.Length = 0 Then
                If MsgBox("Необходимо указать Код страны местонахождения должника (кредитора) нерезидента." & vbCrLf &
                          "Продолжить выполнение операции?" & vbCrLf,
                           vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                    tabOPLATA_D.SelectedTab = tabUSLUGI
                    cmbPRIM_KODS_DOLG.Focus()
                    Return False
                End If
            End If
        End If

        If IsVID_USLUG_USTUPKA_R() Then
            ' Only emptiness of the resident debtor (creditor) tax number is tested here; its
            ' content and format are not checked.
            If tbPRIM_INN_DOLG.Text.Trim.Length = 0 Then
                If MsgBox("Необходимо указать ИНН должника (кредитора) резидента." & vbCrLf &
                          "Продолжить выполнение операции?" & vbCrLf,
                           vbOKCancel + vbInformation, "Предупреждающее сообщение") <> vbOK Then
                    tabOPLATA_D.SelectedTab = tabUSLUGI
                    tbPRIM_INN_DOLG.Focus()
                    Return False
                End If
            End If
        End If

        ' Reached when every check either did not fire or was accepted with OK, so missing values
        ' can pass by the user's choice.
        Return True
    End Function
#End Region
End Class
