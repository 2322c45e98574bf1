' Closes a payment passport through the stored procedure dbo.UK_CLOSE and produces its printed,
' file and XML outputs, with the event handlers that drive this part of the form. ClosePS builds
' the procedure's parameters from its arguments and from the signer controls that FillTabPodpisi
' fills whenever a resident is chosen. PrintPS_AND_VBK sends the PS and VBK reports to
' FrmReportViewer, choosing the contract or credit variant and printer or file output from the
' check boxes. PrintXML names the VBK message with FillFileNameXML and picks a builder by the kind
' character in the PS number and by gBaseDate. The remaining handlers enable or hide dependent
' controls, validate date fields, move focus on Enter and load the grid filter.
Imports BCCAS
Imports CrystalDecisions.CrystalReports.Engine
Imports ClosedXML.Excel
Imports System.IO

Partial Public Class FrmCloseAllPS
    Inherits System.Windows.Forms.Form

    Private Function ClosePS(pRESIDENT_ID As String, pPS_ID As String, pD_CLOSE As String, pO_CLOSE As String, pTYPE_DOC_PRED As String,
                                 pDATE_DOC_PRED As String, ByRef sErrMsg As String) As Boolean
        ' Cleared first so that a successful call always leaves an empty message for the caller.
        sErrMsg = ""

        Dim cmm As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.UK_CLOSE", CommandType.StoredProcedure)
        With cmm.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
            .AddWithValue("@PS_ID", pPS_ID)
            .AddWithValue("@D_CLOSE", Convert.Date.FromString(pD_CLOSE, "dd.MM.yyyy"))
            .AddWithValue("@O_CLOSE", pO_CLOSE)
            .AddWithValue("@UID", Current.User.UID)
            ' @RC and @ERR_MSG are declared as outputs, but success is judged by res.ReturnValue
            ' below. @ERR_MSG is read only when that value is non-zero, and it holds up to 1000
            ' characters.
            .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
            .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output

            ' The two preceding-document parameters are added only while chkUseDOC_PRED is
            ' checked. Otherwise they are left out of the call entirely rather than sent as NULL.
            If chkUseDOC_PRED.Checked Then
                .AddWithValue("@TYPE_DOC_PRED", pTYPE_DOC_PRED)
                .AddWithValue("@DATE_DOC_PRED", Convert.Date.FromString(pDATE_DOC_PRED, "dd.MM.yyyy"))
            End If

            ' Each signer field that is blank after trimming goes as DBNull. The three signing
            ' dates are parsed as dd.MM.yyyy only when non-blank, so a field of "  " becomes
            ' DBNull and never reaches the parser.
            .AddWithValue("@FIO_UPOLNOMB", If(cmbFIOUpolnomB.Text.Trim.Length > 0, cmbFIOUpolnomB.Text.Trim, DBNull.Value))
            .AddWithValue("@DOL_UPOLNOMB", If(tbDOLUpolnomB.Text.Trim.Length > 0, tbDOLUpolnomB.Text.Trim, DBNull.Value))
            .AddWithValue("@D_UPOLNOMB", If(tbDatePodpisiB.Text.Trim.Length > 0, Convert.Date.FromString(tbDatePodpisiB.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            .AddWithValue("@FIO_UPOLNOMR1", If(cmbFIOUpolnomR1.Text.Trim.Length > 0, cmbFIOUpolnomR1.Text.Trim, DBNull.Value))
            .AddWithValue("@DOL_UPOLNOMR1", If(tbDOLUpolnomR1.Text.Trim.Length > 0, tbDOLUpolnomR1.Text.Trim, DBNull.Value))
            .AddWithValue("@D_UPOLNOMR1", If(tbDatePodpisiR1.Text.Trim.Length > 0, Convert.Date.FromString(tbDatePodpisiR1.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            .AddWithValue("@FIO_UPOLNOMR2", If(cmbFIOUpolnomR2.Text.Trim.Length > 0, cmbFIOUpolnomR2.Text.Trim, DBNull.Value))
            .AddWithValue("@DOL_UPOLNOMR2", If(tbDOLUpolnomR2.Text.Trim.Length > 0, tbDOLUpolnomR2.Text.Trim, DBNull.Value))
            .AddWithValue("@D_UPOLNOMR2", If(tbDatePodpisiR2.Text.Trim.Length > 0, Convert.Date.FromString(tbDatePodpisiR2.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
        End With

        ' There are two separate failure layers here: the execution status covers the call itself
        ' failing, and the return value is checked afterwards for a rejection by the procedure.
        Dim res As Security.ExecuteInfo = Security.Sql.ExecuteCommand(cmm)
        If res.Status <> Security.ExecuteCommandStatus.Succefully Then
            sErrMsg = "Ошибка при снятии с учета: " & res.Error.Message
            Return False
        End If

        If res.ReturnValue <> 0 Then
            sErrMsg = cmm.Parameters.Item("@ERR_MSG").Value.ToString


            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Builds the output folder for one resident under tbPathToFile and creates it when absent.
    ''' Directory.CreateDirectory also creates any missing parent levels. tbPathToFile must not be
    ''' empty, because Substring(length - 1, 1) throws on an empty string.
    ''' </summary>
    Private Function CheckAndCreateDir(residentName As String) As String
        Dim PathToFile As String = tbPathToFile.Text
        Dim length As Integer = PathToFile.Length
        Dim ch As String = PathToFile.Substring(length - 1, 1)
        If ch <> "\" Then PathToFile = PathToFile & "\"

        ' Characters that are not allowed in file names are replaced with "_" so the resident text
        ' can serve as a folder name.
        residentName = RemoveInvalidFileNameSymbols(residentName, "_")
        PathToFile = PathToFile & "\" & residentName & "\"

        If Not Directory.Exists(PathToFile) Then
            Directory.CreateDirectory(PathToFile)
        End If

        Return PathToFile
    End Function

    ''' <summary>
    ''' For one PS, emits the PS report and the VBK report, each as allowed by ChkPrintPS and
    ''' ChkPrintVBK. Printer output uses mode 1 with nudCopies copies. File output uses mode 2 with
    ''' one call per checked format (DOC and/or PDF), always with a single copy.
    ''' </summary>
    Private Sub PrintPS_AND_VBK(pRESIDENT_ID As String, pPS_ID As String, pN_PS As String, pResidentNamerINN As String)
        Dim PathToFile As String = ""
        Dim strPostfix As String = ""

        ' The file path and postfix are computed only for file output; printer calls pass empty
        ' strings instead.
        If ChkPrintToFile.Checked Then
            If chkCreateDirectory.Checked Then
                PathToFile = CheckAndCreateDir(pResidentNamerINN)
            Else
                PathToFile = tbPathToFile.Text
                Dim length As Integer = PathToFile.Length
                Dim ch As String = PathToFile.Substring(length - 1, 1)
                If ch <> "\" Then PathToFile = PathToFile & "\"
            End If

            ' The "/" separators in the PS number are replaced because they cannot appear in file
            ' names. For example, "12345678/1234/0001/1/1" gives "_12345678_1234_0001_1_1", so the
            ' file base is "PS_12345678_1234_0001_1_1".
            strPostfix = "_" & pN_PS.Replace("/", "_")
        End If

        ' The NumericUpDown value is a Decimal and is converted implicitly to Integer here.
        Dim CountCopies As Integer = nudCopies.Value
        ' IsNumberPSKontract selects the contract branch, which uses Print_UK_CONTRACT and
        ' Print_VBK_CONTRAKT. Otherwise the credit branch runs with Print_UK_CREDIT and
        ' Print_VBK_KREDIT. The two branches mirror each other call for call.
        If IsNumberPSKontract(pN_PS) Then
            '----- КОНТРАКТ
            '  Распаспортные данные ПС
            '------------------------
            If ChkPrintPS.Checked And ChkPrintToPrinter.Checked Then
                FrmReportViewer.Print_UK_CONTRACT(1, pRESIDENT_ID, pPS_ID, pN_PS, "", "", CountCopies)
            End If
            If ChkPrintPS.Checked And ChkPrintToFile.Checked Then
                If chkDoc.Checked Then
                    FrmReportViewer.Print_UK_CONTRACT(2, pRESIDENT_ID, pPS_ID, pN_PS, PathToFile & "PS" & strPostfix, "DOC", 1)
                End If
                If chkPdf.Checked Then
                    FrmReportViewer.Print_UK_CONTRACT(2, pRESIDENT_ID, pPS_ID, pN_PS, PathToFile & "PS" & strPostfix, "PDF", 1)
                End If
            End If

            ' The wait cursor is set only in the contract branch, between the PS and the VBK
            ' output.
            Cursor.Current = Cursors.WaitCursor

            '----- КОНТРАКТ
            '  Ведомость банковского контроля
            '------------------------
            If ChkPrintVBK.Checked And ChkPrintToPrinter.Checked Then
                FrmReportViewer.Print_VBK_CONTRAKT(1, pRESIDENT_ID, pPS_ID, "", "", CountCopies, False, 0)
            End If
            If ChkPrintVBK.Checked And ChkPrintToFile.Checked Then
                If chkDoc.Checked Then
                    FrmReportViewer.Print_VBK_CONTRAKT(2, pRESIDENT_ID, pPS_ID, PathToFile & "VBK" & strPostfix, "DOC", 1, False, 0)
                End If
                If chkPdf.Checked Then
                    FrmReportViewer.Print_VBK_CONTRAKT(2, pRESIDENT_ID, pPS_ID, PathToFile & "VBK" & strPostfix, "PDF", 1, False, 0)
                End If
            End If
        Else
            '----- КРЕДИТ
            '  Распаспортные данные ПС
            '------------------------
            If ChkPrintPS.Checked And ChkPrintToPrinter.Checked Then
                FrmReportViewer.Print_UK_CREDIT(1, pRESIDENT_ID, pPS_ID, pN_PS, "", "", CountCopies)
            End If

            If ChkPrintPS.Checked And ChkPrintToFile.Checked Then
                If chkDoc.Checked Then
                    FrmReportViewer.Print_UK_CREDIT(2, pRESIDENT_ID, pPS_ID, pN_PS, PathToFile & "PS" & strPostfix, "DOC", 1)
                End If
                If chkPdf.Checked Then
                    FrmReportViewer.Print_UK_CREDIT(2, pRESIDENT_ID, pPS_ID, pN_PS, PathToFile & "PS" & strPostfix, "PDF", 1)
                End If
            End If

            '----- КРЕДИТ
            '  Ведомость банковского контроля
            '------------------------
            If ChkPrintVBK.Checked And ChkPrintToPrinter.Checked Then
                FrmReportViewer.Print_VBK_KREDIT(1, pRESIDENT_ID, pPS_ID, "", "", CountCopies, False)
            End If
            If ChkPrintVBK.Checked And ChkPrintToFile.Checked Then
                If chkDoc.Checked Then
                    FrmReportViewer.Print_VBK_KREDIT(2, pRESIDENT_ID, pPS_ID, PathToFile & "VBK" & strPostfix, "DOC", 1, False)
                End If
                If chkPdf.Checked Then
                    FrmReportViewer.Print_VBK_KREDIT(2, pRESIDENT_ID, pPS_ID, PathToFile & "VBK" & strPostfix, "PDF", 1, False)
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires pN_PS to be at least 20 characters long, since the character at index 19 selects
    ''' the builder. "5" or "6" selects the KREDIT builder and anything else selects KONTRAKT.
    ''' Within each kind, the _6663U variant is chosen when gBaseDate is on or after the cut-over
    ''' date in the code. Both dates pass through FormatDateForEqual before being compared.
    ''' </summary>
    Private Sub PrintXML(pRESIDENT_ID As String, pPS_ID As String, pN_PS As String)
        Dim charContract As String = pN_PS.Substring(19, 1)

        Dim FileNameXML_VBK As String = ""
        If chkXML_VBK.Checked Then
            FileNameXML_VBK = FillFileNameXML(pN_PS, "VBK")
            Dim rc As Integer
            If charContract = "5" Or charContract = "6" Then
                ' Both sides are converted by the same function, so the >= comparison runs on
                ' FormatDateForEqual results rather than on raw dd.MM.yyyy strings.
                If FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("01.04.2024") Then
                    ' Now is passed as the message time. The output folder comes from the
                    ' PathToXMLFile member, not from this method's arguments.
                    rc = Make_XML_VBK_KREDIT_181I_6663U(pN_PS, pRESIDENT_ID, pPS_ID, PathToXMLFile, FileNameXML_VBK, Now, constant.LowType.None, "")
                Else
                    rc = Make_XML_VBK_KREDIT_181I(pN_PS, pRESIDENT_ID, pPS_ID, PathToXMLFile, FileNameXML_VBK, Now, constant.LowType.None, "")
                End If
            Else
                If FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("01.04.2024") Then
                    rc = Make_XML_VBK_KONTRAKT_181I_6663U(pN_PS, pRESIDENT_ID, pPS_ID, PathToXMLFile, FileNameXML_VBK, Now, constant.LowType.None, "", 0)
                Else
                    rc = Make_XML_VBK_KONTRAKT_181I(pN_PS, pRESIDENT_ID, pPS_ID, PathToXMLFile, FileNameXML_VBK, Now, constant.LowType.None, "", 0)
                End If

            End If

            ' Only a non-zero rc is reported. The cursor is reset to default only on this error
            ' path.
            If rc <> 0 Then
                MsgError("Ошибка при формировании электронного сообщения.", Text)
                Cursor.Current = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cuts fixed positions from the PS number and skips the separators at indexes 8, 13, 18 and
    ''' 20, so the number needs at least 22 characters. It also takes indexes 0–3 and 5–8 of
    ''' gBankRegNumber, which therefore needs at least 9. For example, "12345678/1234/0001/1/1" with
    ''' "VBK" and "1234/0001" gives "VBK12345678_1234_0001_1_1_1234_0001.xml".
    ''' </summary>
    Private Function FillFileNameXML(strN_PS As String, pDOC As String) As String
        Dim tsDayMonth As String = strN_PS.Substring(0, 8)
        Dim bank As String = strN_PS.Substring(9, 4)
        Dim tsAutoincrement As String = strN_PS.Substring(14, 4)
        Dim tsPrizDbKr As String = strN_PS.Substring(19, 1)
        Dim tsObjISdelki As String = strN_PS.Substring(21, 1)
        Dim strRes As String = pDOC & tsDayMonth & "_" & bank & "_" & tsAutoincrement & "_" & tsPrizDbKr & "_" & tsObjISdelki & "_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) & ".xml"
        Return strRes
    End Function



    ''' <summary>
    ''' Enables or shows every file-output control together with the check box. chkDoc and chkPdf
    ''' keep their Checked values while hidden, and PrintPS_AND_VBK reads them only while
    ''' ChkPrintToFile is checked.
    ''' </summary>
    Private Sub ChkPrintToFile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkPrintToFile.CheckedChanged
        If ChkPrintToFile.Checked Then
            tbPathToFile.Enabled = True
            BtnFolderBrowser.Enabled = True

            lbFormat.Visible = True
            chkDoc.Visible = True
            chkPdf.Visible = True

            chkCreateDirectory.Enabled = True
        Else
            tbPathToFile.Enabled = False
            BtnFolderBrowser.Enabled = False

            lbFormat.Visible = False
            chkDoc.Visible = False
            chkPdf.Visible = False

            chkCreateDirectory.Enabled = False
        End If

    End Sub
#Region "TabPS_Close"



    Private Sub tbD_CLOSE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE.GotFocus
        ' Clears the selection on focus so that typing does not overwrite the whole date.
        tbD_CLOSE.SelectionLength = 0
    End Sub

    Private Sub tbD_CLOSE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_CLOSE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter leaves the close date by switching to TabVBKInfo before moving on, so focus
            ' lands on a visible control.
            TabPS_Close.SelectedTab = TabVBKInfo
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_CLOSE_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbD_CLOSE.Validating
        ' Cancelling keeps focus in the field until FormatInputDateWithValidating accepts the
        ' text.
        If Not FormatInputDateWithValidating(sender) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub tbD_CLOSE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE.TextChanged
        ' FiltrInputDate runs on every text change, including changes made by code.
        FiltrInputDate(tbD_CLOSE)
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub


    ''' <summary>
    ''' Preselects the current XML path in the dialog only when VB's Dir with vbDirectory reports
    ''' that the folder exists. The trailing "\" is stripped first for that check.
    ''' </summary>
    Private Sub BtnFolderBrowserXML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFolderBrowserXML.Click
        Dim strPath As String = tbPathToXML.Text.Trim
        If strPath.Length > 0 Then
            Dim ch As String = strPath.Substring(strPath.Length - 1, 1)
            If ch = "\" Then strPath = strPath.Substring(0, strPath.Length - 1)

            'проверяем существование каталога
            Try
                ' Any exception from Dir, for example on a malformed path, is swallowed, so the
                ' dialog still opens without a preselected folder.
                Dim FSS As String = Dir(strPath, vbDirectory).Trim
                If FSS.Length = 0 Then
                Else
                    FolderBrowserDialog1.SelectedPath = strPath
                End If
            Catch exp As Exception

            End Try
        End If

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbPathToXML.Text = FolderBrowserDialog1.SelectedPath
        End If
        ' FolderBrowserDialog1 is disposed after each use.
        FolderBrowserDialog1.Dispose()
    End Sub

    Private Sub cmbO_CLOSE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbO_CLOSE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_CLOSE.Focus()
        End If
    End Sub

    Private Sub cmbO_CLOSE_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbO_CLOSE.SelectedIndexChanged
        If cmbO_CLOSE.SelectedIndex >= 0 Then
            ' The tooltip text comes from ArrayOsnClosePS at the same index as the selection, so
            ' that array needs at least as many entries as cmbO_CLOSE has items.
            TTO_CLOSE.SetToolTip(cmbO_CLOSE, ArrayOsnClosePS(cmbO_CLOSE.SelectedIndex))
        End If
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub ChkPrintPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkPrintPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub ChkPrintVBK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkPrintVBK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub ChkPrintToPrinter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkPrintToPrinter.CheckedChanged
        If ChkPrintToPrinter.Checked Then
            lbCopies.Visible = True
            nudCopies.Visible = True
            ' Turning printer output on resets the copy count to 1 each time.
            nudCopies.Value = 1
        Else
            lbCopies.Visible = False
            nudCopies.Visible = False

        End If
    End Sub

    Private Sub ChkPrintToPrinter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkPrintToPrinter.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub ChkPrintToFile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkPrintToFile.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkXML_PS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkXML_VBK_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkXML_VBK.CheckedChanged
        If chkXML_VBK.Checked Then
            tbPathToXML.Enabled = True
            BtnFolderBrowserXML.Enabled = True
        Else
            tbPathToXML.Enabled = False
            BtnFolderBrowserXML.Enabled = False

        End If

    End Sub

    Private Sub chkXML_VBK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkXML_VBK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter goes to the XML path when it is enabled; otherwise focus returns to
            ' cmbResidents.
            If tbPathToXML.Enabled Then
                tbPathToXML.Focus()
            Else
                cmbResidents.Focus()
            End If
        End If
    End Sub

    Private Sub tbPathToFile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToFile.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Focus skips chkCreateDirectory when file output is off, since it is disabled in that
            ' state.
            If chkCreateDirectory.Enabled Then
                chkCreateDirectory.Focus()
            Else
                chkXML_VBK.Focus()
            End If
        End If
    End Sub

    Private Sub tbPathToXML_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToXML.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Switches to TabClose before focusing cmbGroups, so the target control is on the
            ' visible tab.
            TabPS_Close.SelectedTab = TabClose
            cmbGroups.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Item 0 of cmbResidents is the "&lt; все &gt;" entry, so data rows sit one index lower than
    ''' the combo items. Choosing item 0 passes "" and disables the resident signer groups.
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        If cmbResidents.Items.Count = 0 Or cmbResidents.SelectedIndex = -1 Then Exit Sub

        If cmbResidents.SelectedIndex > 0 Then
            FillTabPodpisi(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString)
        Else
            FillTabPodpisi("")
        End If
    End Sub

    ''' <summary>
    ''' Builds the filter for FillListPS from the controls. A chosen resident takes precedence over
    ''' the group, and the group applies only when the resident combo shows "&lt; все &gt;". The
    ''' grid is refreshed only if tbl is not Nothing after the call.
    ''' </summary>
    Private Sub FillGridPS()
        Dim tbl As DataSet = Nothing
        Dim strGROUP_ID As String = ""
        Dim strRESIDENT_ID As String = ""
        Dim strN_PS_C As String = ""
        Dim strN_PS_PO As String = ""
        Dim str90 As String = ""
        Dim str2KT As String = ""
        Dim iDayDolg As Integer = -1

        If cmbResidents.Text.Trim.Length <> 0 Then
            If cmbResidents.Text <> "< все >" Then
                ' SelectedIndex - 1 accounts for the leading "< все >" item; cmbGroups follows the
                ' same offset below.
                strRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim
            Else

                If cmbGroups.Text <> "< все >" Then
                    strGROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString.Trim
                End If
            End If
        End If
        If tbN_PS_C.Text.Trim.Length <> 0 Then
            strN_PS_C = tbN_PS_C.Text.Trim
        End If

        If tbN_PS_PO.Text.Trim.Length <> 0 Then
            strN_PS_PO = tbN_PS_PO.Text.Trim
        End If

        ' The flags are passed as the quoted text '*' when checked and as "" otherwise.
        If chk90days.Checked Then str90 = "'*'"
        If chkNoDoc.Checked Then str2KT = "'*'"

        ' iDayDolg stays -1 when chkSaldo is off. Otherwise it becomes 0 to 4 according to the
        ' checked radio button, with the string literals converted implicitly to Integer.
        If chkSaldo.Checked Then
            If rbtnAll.Checked Then iDayDolg = "0"
            If rbtnNull.Checked Then iDayDolg = "1"
            If rbtnPol.Checked Then iDayDolg = "2"
            If rbtnOtr.Checked Then iDayDolg = "3"
            If rbtnNotNull.Checked Then iDayDolg = "4"
        End If

        FillListPS(strRESIDENT_ID, "", tbl, strGROUP_ID, strN_PS_C, strN_PS_PO, str90, str2KT, iDayDolg)

        If tbl IsNot Nothing Then gridPS.UpdateDataSource(tbl.Tables(0))
    End Sub

    Private Sub chkUseDOC_PRED_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseDOC_PRED.CheckedChanged
        ' ClosePS sends the preceding-document values only while this box is checked. Clearing
        ' them on uncheck keeps stale values from reappearing when it is checked again.
        gbDOC_PRED.Enabled = chkUseDOC_PRED.Checked
        If Not chkUseDOC_PRED.Checked Then
            tbDATE_DOC_PRED.Text = ""
            cmbTYPE_DOC_PRED.SelectedIndex = -1
        End If

    End Sub

    Private Sub tbDATE_DOC_PRED_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDATE_DOC_PRED.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_DOC_PRED_Validating(sender As Object, e As ComponentModel.CancelEventArgs) Handles tbDATE_DOC_PRED.Validating
        If Not FormatInputDateWithValidating(sender) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub tbDATE_DOC_PRED_TextChanged(sender As Object, e As EventArgs) Handles tbDATE_DOC_PRED.TextChanged
        FiltrInputDate(tbDATE_DOC_PRED)
    End Sub

    Private Sub tbDATE_PS_NAPRAV_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkUseDOC_PRED_KeyDown(sender As Object, e As KeyEventArgs) Handles chkUseDOC_PRED.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbTYPE_DOC_PRED_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbTYPE_DOC_PRED.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub rbDoc_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub rbPdf_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkCreateDirectory_KeyDown(sender As Object, e As KeyEventArgs) Handles chkCreateDirectory.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub btnProtokol_Click(sender As Object, e As EventArgs) Handles btnProtokol.Click
        ' Opens the protocol only when remPathProtokol holds a path.
        If remPathProtokol.Length > 0 Then _
            ShowByViewerFromReestr(remPathProtokol, Handle, False)
    End Sub

#End Region

    ''' <summary>
    ''' Reloads the bank signer list and, for a non-empty resident, that resident's signer list into
    ''' both R1 and R2. For an empty resident id, the R1 and R2 groups are disabled and their fields
    ''' cleared. The datasets and combos are emptied first so that lists from a previous resident
    ''' never remain.
    ''' </summary>
    Private Sub FillTabPodpisi(pRESIDENT_ID As String)
        DS_UpolnomBID.Clear()
        DS_UpolnomRID.Clear()
        Dim i As Integer

        cmbFIOUpolnomB.Items.Clear()
        cmbFIOUpolnomR1.Items.Clear()
        cmbFIOUpolnomR2.Items.Clear()

        'Доверенности Банка

        Dim da As SqlClient.SqlDataAdapter
        Try
            ' @PR_PS and @BLOCK are fixed to '*' here, and the bank id is written into the command
            ' text rather than passed as a parameter.
            da = New SqlClient.SqlDataAdapter("EXECUTE UPOLNOMB_SELECT @BANK_ID = " + Current.Bank.ID.ToString() + _
                    ",                         @PR_PS   = '*', " + _
                    "                        @BLOCK   = '*' ", gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout

            ' Rows are filled into the "UPOLNOMB" table. Tables(0) below relies on it being the
            ' dataset's first table.
            da.Fill(DS_UpolnomBID, "UPOLNOMB")

            If DS_UpolnomBID.Tables(0).Rows.Count > 0 Then
                For i = 0 To DS_UpolnomBID.Tables(0).Rows.Count - 1
                    cmbFIOUpolnomB.Items.Add(DS_UpolnomBID.Tables(0).Rows(i)("FIO"))
                Next
            End If

        Catch exp As Exception
            MsgError("Ошибка чтения информации из таблицы UPOLNOMB." & Chr(13) & Chr(10) & exp.ToString, Me.Text)
            ' Exit Sub still runs the Finally block, and it skips the resident part, so a failed
            ' bank query leaves the resident combos empty.
            Exit Sub
        Finally
            ' The shared connection is closed in every case so later uses of gConString start from
            ' a closed state.
            gConString.Close()
        End Try

        'Доверенности резидентов
        If pRESIDENT_ID.Length > 0 Then
            gbUpolnomR1.Enabled = True
            gbUpolnomR2.Enabled = True

            Try
                da = New SqlClient.SqlDataAdapter("EXECUTE UPOLNOMR_SELECT @BANK_ID     = " + Current.Bank.ID.ToString() + _
                        ",                         @RESIDENT_ID = @RESIDENT_ID" + _
                        ",                         @BLOCK       = '*' ", gConString)
                ' The resident id is bound as a parameter, and the command text refers to it as
                ' @RESIDENT_ID.
                da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID)
                da.SelectCommand.CommandTimeout = gCommandTimeout

                da.Fill(DS_UpolnomRID, "UPOLNOMR")

                If DS_UpolnomRID.Tables(0).Rows.Count > 0 Then
                    For i = 0 To DS_UpolnomRID.Tables(0).Rows.Count - 1
                        ' The same FIO list feeds both resident signer combos, so either signer
                        ' can be any of the resident's signers.
                        cmbFIOUpolnomR1.Items.Add(DS_UpolnomRID.Tables(0).Rows(i)("FIO"))
                        cmbFIOUpolnomR2.Items.Add(DS_UpolnomRID.Tables(0).Rows(i)("FIO"))
                    Next
                End If

            Catch exp As Exception
                MsgError("Ошибка чтения информации из таблицы UPOLNOMR." & Chr(13) & Chr(10) & exp.ToString, Me.Text)
            Finally
                gConString.Close()
            End Try
        Else
            gbUpolnomR1.Enabled = False
            gbUpolnomR2.Enabled = False

            ' Clears the resident signer inputs so that ClosePS sends DBNull for them when no
            ' resident is chosen.
            cmbFIOUpolnomR1.Text = ""
            cmbFIOUpolnomR2.Text = ""
            tbDOLUpolnomR1.Text = ""
            tbDOLUpolnomR2.Text = ""
            tbDatePodpisiR1.Text = ""
            tbDatePodpisiR2.Text = ""
        End If

    End Sub


    Private Sub cmbFIOUpolnomB_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbFIOUpolnomB.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

End Class
