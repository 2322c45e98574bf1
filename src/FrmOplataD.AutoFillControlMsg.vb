Imports System.Data.SqlClient

Partial Public Class FrmOplataD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads one saved record for the current bank, _resident_id and _vo_id into the form. Only row
    ''' 0 of the first result table is read. An empty result raises an error, which is shown through
    ''' MsgError, and the remaining fields keep their previous values.
    ''' </summary>
    Private Sub FillFromSPR_VAL_OPR()
        'Чтение из таблицы SPR_VAL_OPR
        Dim dt As DataTable
        Dim myDataAdapter As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim tS As String

        Try
            'Параметры при ркдактор форм вставки записи
            tS = "EXECUTE SPR_VAL_OPR_SELECT_NPP " & " @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString()
            tS = tS & ", @RESIDENT_ID = " & _resident_id.ToString()
            tS = tS & ", @VO_ID       = " & _vo_id.ToString()

            'Чтение из таблицы
            myDataAdapter = New SqlClient.SqlDataAdapter(tS, gConString)
            myDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            myDataAdapter.Fill(ds)

            dt = ds.Tables(0)

            'действие процедуры
            cmbPRIZ_138.SelectedIndex = dt.Rows(0).Item("PRIZ_138").ToString


            If IsDBNull(dt.Rows(0).Item("N_PS")) Then
                cmbPS.SelectedIndex = -1
            Else
                ' Setting the passport reloads cmbKODOP and the contract currency lists, so KODOP,
                ' VALK and SUMK are filled after this line. Set them earlier and they would be
                ' cleared.
                cmbPS.SelectedIndex = cmbPS.FindStringExact(Trim(dt.Rows(0).Item("N_PS")))
            End If

            'код операции
            If IsDBNull(dt.Rows(0).Item("KODOP")) Then
                cmbKODOP.SelectedIndex = -1
            Else
                cmbKODOP.SelectedIndex = cmbKODOP.FindStringExact(Trim(dt.Rows(0).Item("KODOP")))
            End If

            'направление
            If IsDBNull(dt.Rows(0).Item("DIRECTION")) Then
                cmbDIRECTION.SelectedIndex = -1
            Else
                ' FindString matches by prefix, unlike the exact matches elsewhere. A stored "2"
                ' selects the first item whose text starts with "2".
                cmbDIRECTION.SelectedIndex = cmbDIRECTION.FindString(Trim(dt.Rows(0).Item("DIRECTION")))
            End If

            If IsDBNull(dt.Rows(0).Item("SCHET_ID")) Then
                cmbNumSchet.SelectedValue = -1
            Else
                ' DirectCast needs the column to hold a boxed Integer.
                cmbNumSchet.SelectedValue = DirectCast(dt.Rows(0).Item("SCHET_ID"), Integer)
            End If

            'Вал плат документа
            If IsDBNull(dt.Rows(0).Item("VALP")) Then
                cmbVALP.SelectedIndex = -1
            Else
                cmbVALP.SelectedIndex = cmbVALP.FindStringExact(Trim(dt.Rows(0).Item("VALP")))
            End If

            'clear 22.12.2010
            If IsDBNull(dt.Rows(0).Item("SUMP")) Then
                tbSUMP.Text = ""
            Else
                tbSUMP.Text = Trim(dt.Rows(0).Item("SUMP"))
                FormatInputSum(tbSUMP, 16)
            End If

            'Вал контракта
            If IsDBNull(dt.Rows(0).Item("VALK")) Then
                cmbVALK.SelectedIndex = -1
            Else
                cmbVALK.SelectedIndex = cmbVALK.FindStringExact(Trim(dt.Rows(0).Item("VALK")))
            End If

            'Сумма контракта
            If IsDBNull(dt.Rows(0).Item("SUMK")) Then
                tbSUMK.Text = ""
            Else
                tbSUMK.Text = Trim(dt.Rows(0).Item("SUMK"))
                FormatInputSum(tbSUMK, 16)
            End If


            'Дата предст. бух работн. в банк
            If IsDBNull(dt.Rows(0).Item("D_PRED_BANK")) Then
                tbD_SPR_PRED.Text = ""
            Else
                tbD_SPR_PRED.Text = Format(dt.Rows(0).Item("D_PRED_BANK"), "dd.MM.yyyy")
            End If

            'Дата справки о валютных операциях
            If IsDBNull(dt.Rows(0).Item("D_SPR")) Then
                tbD_REFER.Text = ""
            Else
                tbD_REFER.Text = Format(dt.Rows(0).Item("D_SPR"), "dd.MM.yyyy")
            End If

            'Дата авaнса (d_avans)
            If IsDBNull(dt.Rows(0).Item("D_AVANS")) Then
                tbD_AVANS.Text = ""
            Else
                tbD_AVANS.Text = Format(dt.Rows(0).Item("D_AVANS"), "dd.MM.yyyy")
            End If

            'Дата ожид. оконч. формир. ПС
            If IsDBNull(dt.Rows(0).Item("D_OZHID")) Then
                tbD_OZHID.Text = ""
            Else
                tbD_OZHID.Text = Format(dt.Rows(0).Item("D_OZHID"), "dd.MM.yyyy")
            End If

            'дата дату принятия в очередь у другого уполномоченного банка
            If IsDBNull(dt.Rows(0).Item("D_SPR_DR_BANK")) Then
                tbD_SPR_DR_BANK.Text = ""
            Else
                tbD_SPR_DR_BANK.Text = Format(dt.Rows(0).Item("D_SPR_DR_BANK"), "dd.MM.yyyy")
            End If

            'Дата уведомл о выплате ИНО
            If IsDBNull(dt.Rows(0).Item("D_UVED")) Then
                'для отображение даты передоверки на Форме 103

                If Not IsDBNull(dt.Rows(0).Item("DIRECTION")) AndAlso CInt(dt.Rows(0).Item("DIRECTION")) = 2 AndAlso Not IsDBNull(dt.Rows(0).Item("D_SPR")) AndAlso dt.Rows(0).Item("VALP") <> "643" Then
                    tbD_PLAT.Text = Format(dt.Rows(0).Item("D_SPR"), "dd.MM.yyyy")
                Else
                    tbD_PLAT.Text = ""
                End If
            Else
                tbD_PLAT.Text = Format(dt.Rows(0).Item("D_UVED"), "dd.MM.yyyy")
            End If

            'Номер уведомления о выплате ("Уведомл.ИНО")
            If IsDBNull(dt.Rows(0).Item("N_UVED")) Then
                tbN_PLAT.Text = ""
            Else
                tbN_PLAT.Text = Trim(dt.Rows(0).Item("N_UVED"))
            End If

            'Примечание
            If IsDBNull(dt.Rows(0).Item("PRIM")) Then
                tbPRIM.Text = ""
            Else
                tbPRIM.Text = dt.Rows(0).Item("PRIM").ToString.Trim
            End If

            'дата зачисл. денег в кассу послане ошибочного перевода
            If IsDBNull(dt.Rows(0).Item("D_ACCEPT")) Then
                tbD_ACCEPT.Text = ""
            Else
                tbD_ACCEPT.Text = Format(dt.Rows(0).Item("D_ACCEPT"), "dd.MM.yyyy")
            End If

            'Код страны банка бухгалтера
            If IsDBNull(dt.Rows(0).Item("KODS_IN_BANK")) Then
                cmbKODS_IN_BANK.SelectedIndex = -1
            Else
                cmbKODS_IN_BANK.SelectedIndex = cmbKODS_IN_BANK.FindStringExact(Trim(dt.Rows(0).Item("KODS_IN_BANK")))
                ' chkPRIZ_OUT is only ever set here. A null KODS_IN_BANK leaves it as it was.
                chkPRIZ_OUT.Checked = True
            End If
            'clear 22.12.2010


            If IsDBNull(dt.Rows(0).Item("D_ACCEPT")) Then
                'Зачисленные деньги на кассу по ошибочный перевод
                tbD_ACCEPT.Text = ""
            Else
                'Зачисленные деньги на кассу по ошибочный перевод
                tbD_ACCEPT.Text = Format(dt.Rows(0).Item("D_ACCEPT"), "dd.MM.yyyy")
            End If

            'Признак операций, совершенных с использованием корпоративной банковской карты
            If IsDBNull(dt.Rows(0).Item("PRIZ_BCARD")) Then
                ' Any non-null value checks the box, including zero or False.
                chkPRIZ_BCARD.Checked = False
            Else
                chkPRIZ_BCARD.Checked = True
            End If

            'По корректировке
            If IsDBNull(dt.Rows(0).Item("KOR")) Then
                chkKOR.Checked = False
            Else
                ' A blank or whitespace-only KOR counts as unchecked.
                If dt.Rows(0).Item("KOR").ToString.Trim.Length = 0 Then
                    chkKOR.Checked = False
                Else
                    chkKOR.Checked = True
                End If
            End If

            'Номер по которому происходит корректировка
            If IsDBNull(dt.Rows(0).Item("N_KOR")) Then
                tbN_KOR.Text = ""
            Else
                tbN_KOR.Text = dt.Rows(0).Item("N_KOR").ToString
            End If

            'Дата в связи с изменением курса для корректировки
            If IsDBNull(dt.Rows(0).Item("D_IZM_FOR_KOR")) Then
                tbD_IZM_FOR_KOR.Text = ""
            Else
                tbD_IZM_FOR_KOR.Text = Format(dt.Rows(0).Item("D_IZM_FOR_KOR"), "dd.MM.yyyy")
            End If

            'Причина корректировки
            If IsDBNull(dt.Rows(0).Item("PRIZ_REASON_KOR")) Then
                cmbPRIZ_REASON_KOR.SelectedIndex = 0
            Else
                cmbPRIZ_REASON_KOR.SelectedIndex = Trim(dt.Rows(0).Item("PRIZ_REASON_KOR"))
            End If


            ' A null value selects item 0. A value no item starts with gives -1.
            cmbPR_PRED_DOC.SelectedIndex = If(IsDBNull(dt.Rows(0).Item("PR_PRED_DOC")), 0, cmbPR_PRED_DOC.FindString(dt.Rows(0).Item("PR_PRED_DOC").ToString))
        Catch err As Exception
            MsgError("Ошибка чтения информации из таблицы SPR_VAL_OPR." + vbCrLf + _
                     err.ToString(), Me.Text)

        Finally
            ' Runs whether the read succeeded or failed.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Items whose passport row has a non-null PRIZ_NOT_USE are painted gray. The selected item in
    ''' the open list is painted white. The background is drawn only while the list is dropped down.
    ''' </summary>
    Private Sub cmbPS_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cmbPS.DrawItem

        'covenant 12.09.2008

        'indicates if the item indexed is valid
        If e.Index > -1 Then

            If cmbPS.DroppedDown Then
                e.DrawBackground()
            End If

            'define the brushes that will paint the text according to the states of the item
            Dim bsh As Brush = Nothing
            ' DroppedDown converts to -1 (all bits) or 0, so the result is nonzero only when the
            ' item has the Selected state and the list is open.
            If (e.State And DrawItemState.Selected And cmbPS.DroppedDown) Then
                bsh = New SolidBrush(Color.White)
            Else
                ' e.Index addresses DS_PS rows directly, so the combo items must stay in the same
                ' order as DS_PS.Tables(0).
                If IsDBNull(DS_PS.Tables(0).Rows(e.Index).Item("PRIZ_NOT_USE")) Then
                    bsh = New SolidBrush(Color.Black)
                Else
                    bsh = New SolidBrush(Color.Gray)
                End If
            End If

            'drawthe string of the respective item indexed
            e.Graphics.DrawString(cmbPS.Items(e.Index).ToString, cmbPS.Font, bsh, e.Bounds.X, e.Bounds.Y + 1)
            bsh.Dispose()


        End If

    End Sub

    Private Sub cmbPS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPS.SelectedIndexChanged
        Dim index As Int32
        Dim strD_VO As String


        index = 0
        'Проверка на "жестокий" выбор ПС
        index = cmbPS.SelectedIndex
        strD_VO = ""
        strD_VO = DefProvDate(cmbPRIZ_138.SelectedIndex, tbD_REFER.Text.Trim())


        ' A passport number counts as chosen only when it is exactly 22 characters long; a shorter
        ' or partly typed entry takes the Else branch and resets the dependent fields.
        If index >= 0 And Len(cmbPS.Text.Trim) = 22 Then
            'Типы операций
            cmbKODOP.Items.Clear()
            DS_KODOP.Clear()

            ' The 20th character of the passport number (index 19) picks which operation codes are
            ' loaded. When the call returns 0, no code stays selected.
            If Read_VIDOP_DS_2(cmbKODOP, DS_KODOP, cmbPS.Text.Trim.Substring(19, 1), strD_VO) = 0 Then
                cmbKODOP.SelectedIndex = -1
            End If

            'сделаем активной кнопку настройки вида операции (КОП) 
            btnTuningKODOP.Enabled = True

            'Заполняем вал контр начальным значением
            cmbVALK.Items.Clear()
            cmbNameVALK.Items.Clear()
            DogovorVALKRead(_resident_id, _
                            DS_PS.Tables(0).Rows(cmbPS.SelectedIndex)("PS_ID"), _
                            0, _
                            cmbVALK, _
                            cmbNameVALK)


            ' The passport's own currency overrides what DogovorVALKRead selected in the lists.
            If IsDBNull(DS_PS.Tables(0).Rows(index)("KVALK")) Then
                cmbVALK.Text = ""
            Else
                cmbVALK.Text = Trim(DS_PS.Tables(0).Rows(index)("KVALK"))
            End If

            If IsDBNull(DS_PS.Tables(0).Rows(index)("NAMEV")) Then
                cmbNameVALK.Text = ""
            Else
                cmbNameVALK.Text = Trim(DS_PS.Tables(0).Rows(index)("NAMEV"))
            End If

            'Автозаполнение поля In_Partner
            AutoFillFields(IIf(_userOperation = Action.Insert, "ADD", "EDIT"), "IN_PARTNER", blnTunerOplataDAutoFillInPartner)

            ReadPS_NKONTR_NPSOLD(DS_PS.Tables(0).Rows(index)("PS_ID"), _
                                 tbN_KONTR, tbN_PS_OLD)

            Tuner_PRIZ_OUT()
            SetEnadledcmbTYPE_99010()

            AutoFillFields(IIf(_userOperation = Action.Insert, "ADD", "EDIT"), "VID_USLUG", blnTunerOplataDAutoFillVID_USLUG)

            'берется только открытые ПС
            PrAutiFillOnlyOpenPS = False
            Read_DOGOVOR("BY_PS_ID", True, DS_PS.Tables(0).Rows(index)("PS_ID"))
            PrAutiFillOnlyOpenPS = True

            tbKONTR_SROK_PS.Text = DS_PS.Tables(0).Rows(index)("F1_R62_SROK").ToString.Trim
            tbKONTR_SROK_DOGOVOR.Text = DS_PS.Tables(0).Rows(index)("KONTR_SROK").ToString.Trim
        Else
            'Типы операций
            cmbKODOP.Items.Clear()
            DS_KODOP.Clear()

            If Read_VIDOP_DS_2(cmbKODOP, DS_KODOP, "0", strD_VO) = 0 Then
                cmbKODOP.SelectedIndex = -1
            End If

            'сделаем неактивной кнопку настройки вида операции (КОП) 
            btnTuningKODOP.Enabled = False
            'Заполняем вал контр начальным значением
            'Чистим
            cmbVALK.Text = ""
            cmbNameVALK.Text = ""
            tbN_PS_OLD.Text = ""
            Tuner_PRIZ_OUT()
            SetEnadledcmbTYPE_99010()

            AutoFillFields(IIf(_userOperation = Action.Insert, "ADD", "EDIT"), "IN_PARTNER", blnTunerOplataDAutoFillInPartner)



            'очистка таб вкладка контракт
            CLEAR_TAB_DOGOVOR()

            cmbVALK.Items.Clear()
            cmbNameVALK.Items.Clear()
            ' Selections are cleared when the call returns 0. Text is blanked below in any case.
            If VALWRead_For_2(cmbVALK, cmbNameVALK) = 0 Then
                cmbVALK.SelectedIndex = -1
                cmbNameVALK.SelectedIndex = -1
            End If


            cmbVALK.Text = ""
            cmbNameVALK.Text = ""
            tbKONTR_SROK_PS.Text = ""
            tbKONTR_SROK_DOGOVOR.Text = ""


            cmbVID_USLUG.Text = ""


        End If

        ' These three run after either branch, so they always see the reloaded operation codes and
        ' contract currency.
        Tuner_PRIZ_FIX()

        Tuner_SELECT_PS_and_DOGOVOR()

        Tuner_D_AVANS()

    End Sub

    Private Sub Tuner_D_AVANS()

        ' The reference date passed to IsOplataAdvance depends on PRIZ_138: any index above 0 uses
        ' the later date.
        If IsOplataAdvance(cmbKODOP.Text.Trim, IIf(cmbPRIZ_138.SelectedIndex > 0, "01.10.2012", "28.10.2008")) Then
            ' The advance date can be edited only for an advance code with PRIZ_138 above 0, a
            ' passport entered and an outgoing direction. The label shows only at index 2.
            If cmbPRIZ_138.SelectedIndex > 0 AndAlso cmbPS.Text.Trim.Length > 0 AndAlso IsDirectionOUT(cmbDIRECTION.Text.Trim()) Then
                tbD_AVANS.Enabled = True
                'Под вопросом
                lbD_AVANS.Visible = (cmbPRIZ_138.SelectedIndex = 2)
            Else
                tbD_AVANS.Enabled = False
                lbD_AVANS.Visible = False
            End If
        Else
            tbD_AVANS.Enabled = False
            lbD_AVANS.Visible = False

        End If


    End Sub

    ''' <summary>
    ''' The setting is compared as a string. "ADD" acts on "4" to "7" and "EDIT" acts on "2", "3",
    ''' "6" and "7". For example, "6" fills in both modes, "5" only when adding and "2" only when
    ''' editing. Any other mode or value does nothing.
    ''' </summary>
    Private Sub AutoFillFields(ByVal Mode As String, ByVal NameFields As String, ByVal blnTunerOplataDAutoFill As String)
        'Открытияе формы
        Select Case Mode
            Case "ADD"
                'Автозаполнение на форме Оплата
                'Тюнер автозаполнения
                'Необходимо onScreen select (1, 'Не автозаполнять'),
                '           onScreen select (2, 'Автозаполнять на форме, проводки, сообщениях'), 
                '           onScreen select (3, 'Автозаполнять на сообщениях'), 
                '           onScreen select (4, 'Автозаполнять только на форме'), 

                If blnTunerOplataDAutoFill = "4" _
                    Or blnTunerOplataDAutoFill = "5" _
                    Or blnTunerOplataDAutoFill = "6" _
                    Or blnTunerOplataDAutoFill = "7" Then


                    AutoFillFieldsForDifrMode(NameFields)

                End If

            Case "EDIT"
                'Автозаполнение на форме Оплата
                'Тюнер автозаполнения
                'Необходимо onScreen select (2, 'Автозаполнять на форме, проводки, сообщениях'), 
                '           onScreen select (3, 'Автозаполнять на сообщениях'), 
                '           onScreen select (6, 'Автозаполнять на форме и проводках')     
                '           onScreen select (7, 'Автозаполнять на форме и сообщениях')
                If blnTunerOplataDAutoFill = "2" _
                    Or blnTunerOplataDAutoFill = "3" _
                    Or blnTunerOplataDAutoFill = "6" _
                    Or blnTunerOplataDAutoFill = "7" Then


                    AutoFillFieldsForDifrMode(NameFields)

                End If
        End Select


    End Sub
    ''' <summary>
    ''' The field name is matched without regard to case. Names not listed here are ignored.
    ''' </summary>
    Private Sub AutoFillFieldsForDifrMode(ByVal NameFields As String)
        'Заполняет первое поле из справочника (ок аюудальном открытии и добав)
        Dim index As Integer

        Select Case NameFields.ToUpper

            Case "IN_PARTNER"
                'Если не выбрана ПС автозаполнения не будет
                index = cmbPS.SelectedIndex
                ' Same 22-character rule as the passport handler. The partner is filled only from
                ' a fully chosen passport row, and a null PARTNER_ID clears the selection.
                If index >= 0 And cmbPS.Text.Trim.Length = 22 Then
                    If IsDBNull(DS_PS.Tables(0).Rows(index)("PARTNER_ID")) Then
                        cmbListInPartner.SelectedValue = -1
                    Else
                        cmbListInPartner.SelectedValue = DirectCast(DS_PS.Tables(0).Rows(index)("PARTNER_ID"), Integer)
                    End If
                Else
                    cmbListInPartner.SelectedIndex = -1
                End If

            Case "D_SPR_PRED"
                'Если выбран вид операции, который на получение 
                'то:
                'Если поле "Дата справки" структуры заполнено (может быть заполнено 
                'автоматически) 
                'и "Дата предст. бух работн. в банк" структуры - не заполнено, 
                'то поле "Дата предст. бух работн. в банк" = "Дата справки";
                If cmbDIRECTION.Text.Trim.Length > 0 And Parent_Form <> MDI.MDIForm.SVO Then
                    ' The date is copied only for a direction starting with "2", a full dd.MM.yyyy
                    ' reference date (10 characters, e.g. "05.03.2015") and an empty D_SPR_PRED.
                    ' It is never copied when the parent form is SVO.
                    If cmbDIRECTION.Text.Trim.Substring(0, 1) = "2" And tbD_REFER.Text.Trim.Length = 10 And tbD_SPR_PRED.Text.Trim.Length = 0 Then

                        tbD_SPR_PRED.Text = tbD_REFER.Text

                    End If
                End If

            Case "VID_USLUG"
                'Вид услуги получаем из кода операции

                Dim strCodop As String
                'получение признака кода по операции из вида операции (1 - на получение, 0 - на 
                ' отправление). 
                'Если выбранный вид операции на получение, 
                'тогда (если в структуре не заполнено поле "Код операции 402")

                strCodop = ""

                If cmbKODOP.Text.Trim.Length > 0 Then
                    Dim strD_VO As String
                    strD_VO = DefProvDate(cmbPRIZ_138.SelectedIndex, tbD_REFER.Text.Trim())
                    strCodop = Read_VIDOP_BY_KOD(cmbKODOP.Text.Trim, strD_VO)


                End If

                ' The service type comes from the passport only for receiving codes. It is written
                ' only when both cmbF402_KODOP and cmbVID_USLUG are empty, so a value already
                ' entered is never overwritten. F402_VID_USLUG keeps the copied value.
                If strCodop = "1" Then

                    index = cmbPS.SelectedIndex
                    If index >= 0 And cmbPS.Text.Trim.Length = 22 Then

                        If Not IsDBNull(DS_PS.Tables(0).Rows(index)("VID_USLUG")) And _
                            cmbF402_KODOP.Text.Trim.Length = 0 And _
                            cmbVID_USLUG.Text.Trim.Length = 0 Then

                            F402_VID_USLUG = DS_PS.Tables(0).Rows(index)("VID_USLUG").ToString.Trim

                            cmbVID_USLUG.Text = DS_PS.Tables(0).Rows(index)("VID_USLUG").ToString.Trim

                        End If
                    End If
                End If
        End Select

    End Sub
    ''' <summary>
    ''' "ADD" acts on "4" to "7", "EDIT" on "2", "3", "6" and "7", and "AUTOR" on "1", "3", "5" and
    ''' "7". So "7" applies in every mode and "1" only in "AUTOR". REC is passed on by reference and
    ''' is left untouched when the setting does not match.
    ''' </summary>
    Private Sub ControlMsg(ByVal Mode As String, ByVal TypeMsg As String, ByVal blnTunerOplataDViewMsg As String, Optional ByRef REC As Boolean = False)
        'Открытияе формы
        Select Case Mode
            Case "ADD"
                'Тюнер отоброжения сообщения
                'Необходимо onScreen select (1, 'Не отображать'),
                '           onScreen select (2, 'Отображать на форме, проводках, сообщениях'),
                '           onScreen select (3, 'Отображать на сообщениях'), 
                '           onScreen select (4, 'Отображать только на форме'), 
                If blnTunerOplataDViewMsg = "4" _
                    Or blnTunerOplataDViewMsg = "5" _
                    Or blnTunerOplataDViewMsg = "6" _
                    Or blnTunerOplataDViewMsg = "7" Then

                    ControlMsgForDifrMode(Mode, TypeMsg, REC)

                End If

            Case "EDIT"
                'Автозаполнение на форме Оплата
                'Тюнер автозаполнения
                'Необходимо onScreen select (2, 'Автозаполнять на форме, проводки, сообщениях'), 
                '           onScreen select (3, 'Автозаполнять на сообщениях'), 
                '           onScreen select (6, 'Автозаполнять на форме и проводках')     
                '           onScreen select (7, 'Автозаполнять на форме и сообщениях')
                If blnTunerOplataDViewMsg = "2" _
                    Or blnTunerOplataDViewMsg = "3" _
                    Or blnTunerOplataDViewMsg = "6" _
                    Or blnTunerOplataDViewMsg = "7" Then

                    ControlMsgForDifrMode(Mode, TypeMsg, REC)

                End If

            Case "AUTOR"
                'Автозаполнение на форме Оплата
                'Тюнер автозаполнения
                'Необходимо onScreen select (1, 'Не отображать'),
                '           onScreen select (3, 'Отображать на сообщениях'),
                '           onScreen select (5, 'Отображать на форме и проводках'),
                '           onScreen select (7, 'Отображать на форме и сообщениях')
                If blnTunerOplataDViewMsg = "1" _
                    Or blnTunerOplataDViewMsg = "3" _
                    Or blnTunerOplataDViewMsg = "5" _
                    Or blnTunerOplataDViewMsg = "7" Then

                    ControlMsgForDifrMode(Mode, TypeMsg, REC)

                End If
        End Select

    End Sub

End Class
