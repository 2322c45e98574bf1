' Reacts to the choice of a PS and of an operation code on the payment form and checks a date for
' the chosen PS on the database. CHECK_D_PS runs the CHECK_D_PS procedure for the bank, resident,
' selected PS and the date in tbD_REFER, and returns a date string by reference plus a flag taken
' from the returned RC. cmbPS_Validated reloads the operation-code list and the currency lists,
' depending on whether a full 22-character PS number is selected. It then re-tunes the dependent
' controls. cmbKODOP_SelectedIndexChanged enables cmbTYPE and cmbKONTR_SROK according to the code.
' Rows of DS_PS are looked up by cmbPS.SelectedIndex, so that table and the combo items must stay
' in the same order.
Imports System.Data.SqlClient

Partial Public Class FrmOplataD
    Inherits System.Windows.Forms.Form

#Region " *** Òåêñò ñîáûòèé *** "

    Private Function CHECK_D_PS(ByRef D_PS As String) As Boolean
        Dim resp As Boolean
        Dim RC As Integer
        Dim ds As New DataSet
        Dim da As SqlDataAdapter
        resp = True

        Try
            ' A SelectedIndex of -1 makes this lookup throw, and the exception lands in the Catch
            ' below.
            Dim PS_ID As Integer = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex)("PS_ID")

            Dim dOper As Date
            Dim dOperValue As Object = DBNull.Value
            ' Empty or unparseable text in tbD_REFER sends NULL for @D_OPER instead of raising an
            ' error.
            If Date.TryParse(tbD_REFER.Text.Trim, dOper) Then dOperValue = dOper

            ' @D_PS and @RC are passed as literals rather than output parameters, so both results
            ' are read from the columns of the procedure's result set.
            da = New SqlDataAdapter("EXECUTE CHECK_D_PS " & _
                                    " @BANK_ID	   = @BANK_ID" & _
                                    ",  @RESIDENT_ID  = @RESIDENT_ID" & _
                                    ",  @PS_ID        = @PS_ID" & _
                                    ",  @D_OPER       = @D_OPER" & _
                                    ",  @D_PS         = NULL " & _
                                    ",  @RC           = 0" _
                                    , gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
            da.SelectCommand.Parameters.AddWithValue("@PS_ID", PS_ID)
            da.SelectCommand.Parameters.Add("@D_OPER", SqlDbType.DateTime).Value = dOperValue
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds)

            ' Only the first row of the first table is read, and a DBNull D_PS reaches the caller
            ' as an empty string.
            If IsDBNull(ds.Tables(0).Rows(0)("D_PS")) Then
                D_PS = ""
            Else
                D_PS = ds.Tables(0).Rows(0)("D_PS").ToString
            End If
            RC = ds.Tables(0).Rows(0)("RC")
            ' For example, RC = 100 still fills D_PS but returns False with no message, while RC =
            ' 10 returns False and shows an error.
            Select Case RC
                Case 0
                    resp = True
                Case 10 ' ÓÊ íå íàéäåí
                    resp = False
                    MsgError("УК не найден в базе данных.", Me.Text)
                Case 100
                    resp = False
            End Select
        Catch ex As Exception
            MsgError("Ошибка при выполнении процедуры CHECK_D_PS." & vbNewLine & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
        Return resp
    End Function

    Private Sub cmbPS_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPS.Validated

        Dim index As Integer

        Dim VALK As String = ""
        Dim NameVALK As String = ""

        Dim D_PS_STR As String = ""

        ' The date string is computed once before branching because both branches pass it to
        ' Read_VIDOP_DS_2.
        D_PS_STR = DefProvDate(cmbPRIZ_138.SelectedIndex, Me.tbD_REFER.Text.Trim)
        index = cmbPS.SelectedIndex
        ' Only a 22-character PS number passes. Its character at index 19 (the 20th) filters the
        ' operation codes, and "0" is used in every other case.
        If (index >= 0 And Len(cmbPS.Text.Trim) = 22) Then
            cmbKODOP.Items.Clear()
            DS_KODOP.Clear()

            If Read_VIDOP_DS_2(cmbKODOP, DS_KODOP, cmbPS.Text.Trim.Substring(19, 1), D_PS_STR) = False Then
                cmbKODOP.SelectedIndex = -1
            End If
            btnTuningKODOP.Enabled = True

            Tuner_PRIZ_OUT()
            SetEnadledcmbTYPE_99010()
            ControlMsg(IIf(_userOperation = Action.Insert, "ADD", "EDIT"), "EDIT_PS", blnTunerOplataDViewMsgEditPS)

            'label37
            tbKONTR_SROK_PS.Text = DS_PS.Tables(0).Rows(index)("F1_R62_SROK").ToString.Trim()

            'label38
            tbKONTR_SROK_DOGOVOR.Text = DS_PS.Tables(0).Rows(index)("KONTR_SROK").ToString.Trim()

            ' The current currency texts are saved before the lists are cleared and reloaded, so
            ' the earlier choice is put back afterwards.
            VALK = cmbVALK.Text
            NameVALK = cmbNameVALK.Text
            cmbVALK.Items.Clear()
            cmbNameVALK.Items.Clear()
            DogovorVALKRead(_resident_id, DS_PS.Tables(0).Rows(cmbPS.SelectedIndex)("PS_ID"), 0, cmbVALK, cmbNameVALK)
            cmbVALK.Text = VALK
            cmbNameVALK.Text = NameVALK
        Else
            cmbKODOP.Items.Clear()
            DS_KODOP.Clear()

            If Read_VIDOP_DS_2(cmbKODOP, DS_KODOP, "0", D_PS_STR) = False Then
                cmbKODOP.SelectedIndex = -1
            End If
            btnTuningKODOP.Enabled = False

            Tuner_PRIZ_OUT()
            SetEnadledcmbTYPE_99010()
            ControlMsg(IIf(_userOperation = Action.Insert, "ADD", "EDIT"), "EDIT_PS", blnTunerOplataDViewMsgEditPS)

            'label37
            tbKONTR_SROK_PS.Text = ""

            'label38
            tbKONTR_SROK_DOGOVOR.Text = ""

            VALK = cmbVALK.Text
            NameVALK = cmbNameVALK.Text
            cmbVALK.Items.Clear()
            cmbNameVALK.Items.Clear()
            ' With no contract number the general currency list is loaded; otherwise the
            ' currencies of contract _dog_id are loaded.
            If tbN_KONTR.Text.Trim.Length = 0 Then
                Call VALWRead_For_2(cmbVALK, cmbNameVALK)                                             'ÂðåìåííàÿòàáëèöàÄîãîâîðÂÀËÞÒ
            Else
                Call DogovorVALWReadForCmb_2(_resident_id, _dog_id, cmbVALK, cmbNameVALK)       'Â/Ê ÄîãîâîðÂÀËÞÒ
            End If

            'Ïîäñòàâêà ðàíåå óñòàíîâëåííîãî çíà÷åíèÿ âàëþòû èëè çíà÷åíèÿ ïî óìîë÷àíèþ
            cmbVALK.Text = VALK
            cmbNameVALK.Text = NameVALK
        End If
        ' Runs in both branches, after the PS-dependent fields are set.
        Tuner_D_AVANS()
    End Sub
#End Region

    Private Sub cmbNumSchet_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNumSchet.EnabledChanged
        ' While EnabledChangedByForm() returns True, the handler leaves the selection untouched.
        If EnabledChangedByForm() Then Exit Sub
        If cmbNumSchet.Enabled = False Then cmbNumSchet.SelectedIndex = -1
    End Sub

    Private Sub cmbKODOP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKODOP.SelectedIndexChanged

        ' The tooltip is replaced only when the typed text exactly matches an item in the list.
        If cmbKODOP.FindStringExact(cmbKODOP.Text.Trim) >= 0 Then
            ToolTipKODOP.Active = False
            ToolTipKODOP.SetToolTip(cmbKODOP, KodopName(cmbKODOP.Text.Trim))
            ToolTipKODOP.Active = True
        End If

        'åñëè âûáðàí êîä îïåðàöèè --> êàñêàäíî óñòàíàâëèâàåì ïðèçíàê äâèæåíèÿ,åñëè êîä îïåðàöèè 35010 èëè 35020
        If (cmbKODOP.Text.Trim = "35010" Or cmbKODOP.Text.Trim = "35020") And Len(cmbPS.Text.Trim) > 0 Then
            cmbTYPE.Enabled = True
        Else
            cmbTYPE.SelectedIndex = -1
            cmbTYPE.Enabled = False
        End If

        SetEnadledcmbTYPE_99010()

        ' *** ÊÎÍÒÐÀÊÒ ÈÇ ÊÎÄÎÂ ÎÏÅÐÀÖÈÉ *** 
        FIELDS_FIRST_ENABLED()

        'êîíòðàêò ñ êîäîâ îïåðàöèé
        If IsOplataAdvance(cmbKODOP.Text.Trim, IIf(cmbPRIZ_138.SelectedIndex > 0, "01.10.2012", "28.10.2008")) = True Then
            cmbKONTR_SROK.Enabled = True
        Else
            cmbKONTR_SROK.Text = ""
            cmbKONTR_SROK.Enabled = False
        End If
        Tuner_D_AVANS()
        ' tbKODOP shows the name of the code even when that code is not in the list.
        tbKODOP.Text = KodopName(cmbKODOP.Text.Trim)
    End Sub

End Class
