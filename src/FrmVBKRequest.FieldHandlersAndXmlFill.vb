' Handles the editing, lookup and XML-import logic of a request form, across 2 main flows. Field
' event handlers keep dependent controls in step: date boxes filter and format their text, combo
' selections copy a name or phone into a text box, and checkboxes copy resident data or lock
' fields. The participant grid is edited through a separate dialog, with its move buttons enabled
' by row position. Import runs btnFillFromXml_Click → ClearFields → FillFieldsFromXml, which calls
' AddPartner for each participant and CheckWithoutEvent. It relies on the radio-button handlers
' refilling the closing-reason list through Fill_O_CLOSE before that list is searched.
Imports Microsoft.VisualBasic.FileIO
Imports System.Xml
Imports BCCAS.Data

Partial Public Class FrmVBKRequest
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On every edit the text goes through FiltrInputDate; on leaving the box it is reformatted by
    ''' FormatInputDateDateTime, so filtering and final formatting happen at different moments.
    ''' </summary>
    Private Sub tbD_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.TextChanged
        FiltrInputDate(tbD_END)
    End Sub

    Private Sub tbD_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.LostFocus
        FormatInputDateDateTime(tbD_END)
    End Sub

    Private Sub tbD_CLOSE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE.TextChanged
        FiltrInputDate(tbD_CLOSE)
    End Sub

    Private Sub tbD_CLOSE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE.LostFocus
        FormatInputDateDateTime(tbD_CLOSE)
    End Sub

    ''' <summary>
    ''' The currency name comes from the NAMEV column of the bound DataRowView, and is blank
    ''' whenever no row is selected.
    ''' </summary>
    Private Sub cmbVALK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.SelectedIndexChanged
        If cmbVALK.SelectedItem Is Nothing Then
            tbNameVALK.Text = ""
        Else
            tbNameVALK.Text = CType(cmbVALK.SelectedItem, DataRowView).Item("NAMEV").ToString
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as the selection handler, so typed text that changes the selected row also
    ''' refreshes the name.
    ''' </summary>
    Private Sub cmbVALK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.TextChanged
        If cmbVALK.SelectedItem Is Nothing Then
            tbNameVALK.Text = ""
        Else
            tbNameVALK.Text = CType(cmbVALK.SelectedItem, DataRowView).Item("NAMEV").ToString
        End If
    End Sub

    ''' <summary>
    ''' Non-empty text with no exact item match is rejected and focus is returned to the combo; the
    ''' name box is then resynced, ending blank when nothing is selected.
    ''' </summary>
    Private Sub cmbVALK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.Validated
        If cmbVALK.Text.Trim.Length > 0 And cmbVALK.FindStringExact(cmbVALK.Text) = -1 Then
            BCCAS.Message.Error("Код валюты " & cmbVALK.Text & " отсутствует в справочнике.", "")
            cmbVALK.Focus()
        End If
        If cmbVALK.SelectedItem Is Nothing Then
            tbNameVALK.Text = ""
        Else
            tbNameVALK.Text = CType(cmbVALK.SelectedItem, DataRowView).Item("NAMEV").ToString
        End If
    End Sub

    ''' <summary>
    ''' Emptying the text also drops the selection, so a stale row cannot keep its phone number;
    ''' otherwise the phone comes from the TEL column of the selected row.
    ''' </summary>
    Private Sub cmbFIOUpolnomB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomB.TextChanged
        If cmbFIOUpolnomB.Text.Length = 0 Then
            cmbFIOUpolnomB.SelectedIndex = -1
            tbTelefon.Text = ""
            Exit Sub
        End If
        If cmbFIOUpolnomB.SelectedItem Is Nothing Then
            tbTelefon.Text = ""
            Exit Sub
        Else
            tbTelefon.Text = CType(cmbFIOUpolnomB.SelectedItem, DataRowView).Item("TEL").ToString
        End If
    End Sub

    ''' <summary>
    ''' Fires only on a user-committed choice, filling the phone from the TEL column of the newly
    ''' chosen row.
    ''' </summary>
    Private Sub cmbFIOUpolnomB_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomB.SelectionChangeCommitted
        If cmbFIOUpolnomB.SelectedItem Is Nothing Then
            tbTelefon.Text = ""
            Exit Sub
        Else
            tbTelefon.Text = CType(cmbFIOUpolnomB.SelectedItem, DataRowView).Item("TEL").ToString
        End If
    End Sub

    ''' <summary>
    ''' Unlike the contract dates, this box is formatted through FormatInputDate with a True flag
    ''' rather than FormatInputDateDateTime.
    ''' </summary>
    Private Sub tbDOCUMENT_DATE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDOCUMENT_DATE.LostFocus
        FormatInputDate(tbDOCUMENT_DATE, True)
    End Sub

    Private Sub tbDOCUMENT_DATE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDOCUMENT_DATE.TextChanged
        FiltrInputDate(tbDOCUMENT_DATE)
    End Sub

    ''' <summary>
    ''' Copying happens only on checking; unchecking leaves the sender-tab values as they are.
    ''' </summary>
    Private Sub chkFillResident_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFillResident.CheckedChanged
        If chkFillResident.Checked Then
            ' Заполнение полей вкладки "Резидент" вкладки "Резидент-отправитель" данными резидента
            tbOGRN1.Text = tbOGRN.Text
            tbDGR1.Text = tbDGR.Text
            tbINN1.Text = tbINN.Text
            tbKPP1.Text = tbKPP.Text
        End If
    End Sub

    ''' <summary>
    ''' Same one-way copy as chkFillResident, but into the payer-tab fields (the 2 suffix).
    ''' </summary>
    Private Sub chkFillResidentN_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFillResidentN.CheckedChanged
        If chkFillResidentN.Checked Then
            ' Заполнение полей вкладки "Резидент" вкладки "Резидент-плательщик" данными резидента
            tbOGRN2.Text = tbOGRN.Text
            tbDGR2.Text = tbDGR.Text
            tbINN2.Text = tbINN.Text
            tbKPP2.Text = tbKPP.Text
        End If
    End Sub

    ''' <summary>
    ''' Checking writes the fixed marker into the sum box and disables it; unchecking empties and
    ''' re-enables it, so a typed sum is lost on each toggle.
    ''' </summary>
    Private Sub chkWithoutSum_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWithoutSum.CheckedChanged
        If chkWithoutSum.Checked Then
            tbSUMK.Text = "БС"
            tbSUMK.Enabled = False
        Else
            tbSUMK.Text = ""
            tbSUMK.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The dialog opens at the current path only when that folder still exists; on cancel the text
    ''' box keeps its old value.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim rc As DialogResult
        Dim fbdSelect As New FolderBrowserDialog

        If tbFilePath.Text.Length > 0 AndAlso IO.Directory.Exists(tbFilePath.Text) Then fbdSelect.SelectedPath = tbFilePath.Text
        rc = fbdSelect.ShowDialog
        If rc = DialogResult.OK Then
            tbFilePath.Text = fbdSelect.SelectedPath
        End If
        fbdSelect.Dispose()
    End Sub

    ''' <summary>
    ''' Checking with an empty box fills in gBaseDate as dd.MM.yyyy; unchecking always empties the
    ''' box, so its text is kept only while the option is on.
    ''' </summary>
    Private Sub chkNewDirectory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNewDirectory.CheckedChanged
        tbNewDirectory.Enabled = chkNewDirectory.Checked
        If chkNewDirectory.Checked AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(gBaseDate, "dd.MM.yyyy")
        End If
        If Not chkNewDirectory.Checked Then tbNewDirectory.Text = ""
    End Sub

    ''' <summary>
    ''' The code is the item text before " - ": for "11.1 - text" the prefix is "11.1". Only codes
    ''' 11.1 and 13.1 show lb11_1; an empty selection hides it.
    ''' </summary>
    Private Sub cmbO_CLOSE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbO_CLOSE.SelectedIndexChanged
        If cmbO_CLOSE.Text.Length > 0 Then
            If cmbO_CLOSE.Text.Substring(0, cmbO_CLOSE.Text.Trim.IndexOf(" - ")) = "11.1" Or _
               cmbO_CLOSE.Text.Substring(0, cmbO_CLOSE.Text.Trim.IndexOf(" - ")) = "13.1" Then
                lb11_1.Visible = True
            Else
                lb11_1.Visible = False
            End If
        Else
            lb11_1.Visible = False
        End If
    End Sub

#Region " Сведения о других участниках расчета "

    ''' <summary>
    ''' The dialog is given the grid itself along with the action, and focus returns to the grid
    ''' once it closes.
    ''' </summary>
    Private Sub bAdd_InPart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAdd_InPart.Click
        Using fInPart As New FrmXmlDoc_InPart(Action.Insert, gvIN_PART, True)
            fInPart.ShowDialog()
        End Using
        gvIN_PART.Focus()
    End Sub

    Private Sub bEdit_InPart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEdit_InPart.Click
        Using fInPart As New FrmXmlDoc_InPart(Action.Edit, gvIN_PART, True)
            fInPart.ShowDialog()
        End Using
        gvIN_PART.Focus()
    End Sub

    ''' <summary>
    ''' Removal acts on the current row only; the move and edit buttons are then reset by
    ''' gvIN_PART_CurrentCellChanged.
    ''' </summary>
    Private Sub bRemove_InPart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRemove_InPart.Click
        gvIN_PART.RemoveCurrentRow()
        gvIN_PART.Focus()
    End Sub

    ''' <summary>
    ''' Row movement is by the current row index; the button is disabled when there is no row above,
    ''' see gvIN_PART_CurrentCellChanged.
    ''' </summary>
    Private Sub bUp_InPart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bUp_InPart.Click
        gvIN_PART.RowUp(gvIN_PART.CurrentRow.Index)
    End Sub

    Private Sub bDown_InPart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDown_InPart.Click
        gvIN_PART.RowDown(gvIN_PART.CurrentRow.Index)
    End Sub

    ''' <summary>
    ''' With no current row every row button is disabled. Example with 3 rows: index 0 gives Up off
    ''' and Down on, index 2 gives Down off and Up on, index 1 enables both; with 1 row both stay
    ''' off.
    ''' </summary>
    Private Sub gvIN_PART_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gvIN_PART.CurrentCellChanged
        If gvIN_PART.CurrentRow Is Nothing Then
            bEdit_InPart.Enabled = False
            bRemove_InPart.Enabled = False
            bUp_InPart.Enabled = False : bDown_InPart.Enabled = False
            Exit Sub
        End If
        bEdit_InPart.Enabled = True : bRemove_InPart.Enabled = True
        Dim CurRowIndex As Integer = gvIN_PART.CurrentRow.Index
        If CurRowIndex = 0 Then
            bUp_InPart.Enabled = False : bDown_InPart.Enabled = gvIN_PART.RowCount > 1
        ElseIf CurRowIndex = gvIN_PART.RowCount - 1 Then
            bDown_InPart.Enabled = False : bUp_InPart.Enabled = gvIN_PART.RowCount > 1
        Else
            bUp_InPart.Enabled = True : bDown_InPart.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking opens the same edit dialog as bEdit_InPart, after checking that a current
    ''' row exists.
    ''' </summary>
    Private Sub gvIN_PART_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gvIN_PART.CellDoubleClick
        If gvIN_PART.CurrentRow Is Nothing Then Exit Sub
        Using fInPart As New FrmXmlDoc_InPart(Action.Edit, gvIN_PART, True)
            fInPart.ShowDialog()
        End Using
        gvIN_PART.Focus()
    End Sub

#End Region

    ''' <summary>
    ''' Resets the form before an XML import and after a failed one. Unchecking chkBankResident
    ''' hides the resident group and clears its selection, and unchecking the fill boxes triggers no
    ''' copying because their handlers act only when checked.
    ''' </summary>
    Private Sub ClearFields()
        tbN_UK.Text = "" : tbD_UK.Text = ""
        chkBankResident.Checked = False : tbOGRN.Text = "" : tbOGRN1.Text = "" : tbOGRN2.Text = "" : tbDGR.Text = "" : tbDGR1.Text = "" : tbDGR2.Text = "" : tbINN.Text = "" : tbINN1.Text = "" : tbINN2.Text = "" : tbKPP.Text = "" : tbKPP1.Text = "" : tbKPP2.Text = ""
        tbDOCUMENT_DATE.Text = "" : tbDOCUMENT_NUMBER.Text = ""
        chkFillResident.Checked = False : chkFillResidentN.Checked = False
        ' Loops until no current row remains, relying on RemoveCurrentRow to move the current row
        ' to another row after each removal.
        While gvIN_PART.CurrentRow IsNot Nothing
            gvIN_PART.RemoveCurrentRow()
        End While
        ' chkWithoutSum is unchecked after the sum is emptied; if it was checked, its handler
        ' re-enables the sum box.
        tbN_KONTR.Text = "" : tbD_KONTR.Text = "" : cmbVALK.SelectedIndex = -1 : tbSUMK.Text = "" : chkWithoutSum.Checked = False : tbD_END.Text = "" : tbREGNB1.Text = "" : tbREGNB2.Text = ""
        cmbO_CLOSE.SelectedIndex = -1 : tbD_CLOSE.Text = "" : tbComment.Text = ""

        tabRequest.SelectedTab = tabResident0
    End Sub

    ''' <summary>
    ''' Opens the archive form modally and disposes it once it closes.
    ''' </summary>
    Private Sub btnMakeArch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeArch.Click
        Dim frmArc As New FrmVBKRequestArch
        frmArc.ShowDialog()
        frmArc.Dispose()
    End Sub

#Region " Заполнение полей данными из xml-файла "

    'Заполнение списка Резидентов Банка
    Private Sub ReadResidents()
        ' Reads the bank's residents through the stored procedure, filtered by the current bank ID
        ' and the user's NSet value.
        Dim sqlComm As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.RESIDENTS_SELECT", CommandType.StoredProcedure)
        With sqlComm.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@NSET", BCCAS.Current.User.NSet)
        End With
        Dim Result As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(sqlComm)

        ' On failure the DataSource stays Nothing, so the next time chkBankResident is checked the
        ' load is tried again.
        If Result.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            cmbResidents.DataSource = Result.DT
        Else
            BCCAS.Message.Error("Ошибка чтения списка Клиентов Банка.", Result.Error, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fills the main resident fields from the selected row's OGRN, DGR, INN and KPP columns;
    ''' clearing the selection blanks all four.
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        If cmbResidents.SelectedItem IsNot Nothing Then
            tbOGRN.Text = CType(cmbResidents.SelectedItem, DataRowView).Item("OGRN").ToString
            ' A DBNull registration date becomes an empty string; any other value is shown as
            ' dd.MM.yyyy.
            tbDGR.Text = If(Not IsDBNull(CType(cmbResidents.SelectedItem, DataRowView).Item("DGR")), Format$(CType(cmbResidents.SelectedItem, DataRowView).Item("DGR"), "dd.MM.yyyy"), "")
            tbINN.Text = CType(cmbResidents.SelectedItem, DataRowView).Item("INN").ToString
            tbKPP.Text = CType(cmbResidents.SelectedItem, DataRowView).Item("KPP").ToString
        Else
            tbOGRN.Text = "" : tbDGR.Text = "" : tbINN.Text = "" : tbKPP.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The resident list is loaded lazily, the first time the box is checked; unchecking hides the
    ''' group and drops the selection, which clears the main resident fields.
    ''' </summary>
    Private Sub chkBankResident_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBankResident.CheckedChanged
        If chkBankResident.Checked Then
            ' Binding a DataSource normally selects the first row, so the index is reset to -1 to
            ' keep the fields empty until the user chooses.
            If cmbResidents.DataSource Is Nothing Then
                ReadResidents()
                cmbResidents.SelectedIndex = -1
            End If
            grbBankResident.Visible = True
        Else
            grbBankResident.Visible = False
            cmbResidents.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Does nothing before the resident list has been loaded.
    ''' </summary>
    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        If cmbResidents.DataSource Is Nothing Then Exit Sub
        ' The aCmbRESIDENT_ID array reference is saved here and restored after the search, so
        ' whatever FindInCmb leaves in that field is discarded.
        Dim SaveaCmbRESIDENT_ID As Integer() = aCmbRESIDENT_ID

        Dim dsResident As New DataSet
        ' A copy is added because a DataTable that already belongs to a DataSet cannot be added to
        ' another one; the copy is detached.
        dsResident.Tables.Add(CType(cmbResidents.DataSource, DataTable).Copy)
        FindInCmb(cmbResidents, True, True, "RESIDENT", dsResident)
        dsResident.Clear()

        aCmbRESIDENT_ID = SaveaCmbRESIDENT_ID
    End Sub

    Private Sub btnAboutFillFromXml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAboutFillFromXml.Click
        BCCAS.Message.Information("При предоставлении Клиентом xml-файла ВБК, Банк может сформировать запрос для предоставления ВБК, основываясь на данных xml-файла ВБК.", _
        "Во избежание отправки в Банк России запроса с недостоверными сведениями следует убедиться, что информация запроса, заполненная на основе данных xml-файла ВБК, достоверна и актуальна.", _
        "Справочная информация")
    End Sub

    ''' <summary>
    ''' A cancelled dialog leaves FileName empty, so nothing is cleared. A second ClearFields after
    ''' a failed fill removes any fields that were set before the error.
    ''' </summary>
    Private Sub btnFillFromXml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFillFromXml.Click
        Dim ofXml As New OpenFileDialog
        ofXml.Title = "Укажите путь к xml-файлу ВБК"
        ofXml.Filter = "xml-файлы ВБК(*.xml)|*.xml"
        ofXml.ShowDialog()
        If ofXml.FileName.Length > 0 Then
            ClearFields()
            If Not FillFieldsFromXml(ofXml.FileName) Then ClearFields()
        End If
    End Sub

    ''' <summary>
    ''' Returns True after filling every field from the file, or False after an error message. Any
    ''' missing element makes .Value throw on Nothing, and the Catch turns that into False, so a
    ''' partly valid file is refused as a whole.
    ''' </summary>
    Private Function FillFieldsFromXml(ByVal filename As String) As Boolean
        Try
            Dim xdoc As XDocument = XDocument.Load(filename)

            tbN_UK.Text = xdoc.Root.Element("THEADER").Element("Pasport").Value
            ' Dates in the file use slashes, which are swapped for dots to match the form's date
            ' boxes.
            tbD_UK.Text = xdoc.Root.Element("THEADER").Element("Date").Value.Replace("/", ".")
            Dim strINN As String = ""

            'Заполнение вкладки "Резидент-отправитель"
            tbOGRN1.Text = xdoc.Root.Element("TBODY").Element("R1").Element("RegNum").Value
            tbDGR1.Text = xdoc.Root.Element("TBODY").Element("R1").Element("RegDate").Value.Replace("/", ".")
            strINN = xdoc.Root.Element("TBODY").Element("R1").Element("Inn").Value
            ' INN and KPP come as one value split at the first slash: "1234/567" gives INN "1234"
            ' and KPP "567". Without a slash the whole value is the INN and the KPP is empty.
            If strINN.IndexOf("/") > -1 Then
                Dim indexKPP As Integer = strINN.IndexOf("/")
                tbINN1.Text = strINN.Substring(0, indexKPP)
                tbKPP1.Text = strINN.Substring(indexKPP + 1, strINN.Length - indexKPP - 1)
            Else
                tbINN1.Text = strINN : tbKPP1.Text = ""
            End If
            ' Each child of Table1 becomes one participant row in gvIN_PART via AddPartner.
            For Each xPart As XElement In xdoc.Root.Element("TBODY").Element("R1").Element("Table1").Elements
                AddPartner(xPart)
            Next
            tbN_KONTR.Text = xdoc.Root.Element("TBODY").Element("R1").Element("Table2").Element("Rec").Element("D104").Value
            tbD_KONTR.Text = xdoc.Root.Element("TBODY").Element("R1").Element("Table2").Element("Rec").Element("D105").Value.Replace("/", ".")
            cmbVALK.Text = xdoc.Root.Element("TBODY").Element("R1").Element("Table2").Element("Rec").Element("D107").Value

            Dim SUMK As String = xdoc.Root.Element("TBODY").Element("R1").Element("Table2").Element("Rec").Element("D108").Value
            ' The marker value, in any letter case, is routed through the checkbox, whose handler
            ' writes the marker and locks the box; a numeric sum has its dot replaced with
            ' strDecimalSymbol.
            If SUMK.ToUpper = "БС" Then
                chkWithoutSum.Checked = True
            Else
                tbSUMK.Text = SUMK.Replace(".", strDecimalSymbol)
            End If

            tbD_END.Text = xdoc.Root.Element("TBODY").Element("R1").Element("Table2").Element("Rec").Element("D109").Value.Replace("/", ".")

            ' The 20th character of the trimmed request number chooses the table: "5" or "6" reads
            ' Table4 with D119, D121 and D122, any other value reads Table3 with D111, D113 and
            ' D114.
            Dim itbl As Integer = If(tbN_UK.Text.Trim.Substring(19, 1) = "5" Or tbN_UK.Text.Trim.Substring(19, 1) = "6", 1, 0) 'Признак создания контракта по КПД Размера 5 или 6, d111 и d113
            Dim strTbl As String = If(itbl = 1, "Table4", "Table3")
            ' Only the last record of the chosen table is used; an empty table makes ElementAt(-1)
            ' throw, which ends in the Catch.
            Dim xRec As XElement = xdoc.Root.Element("TBODY").Element("R1").Element(strTbl).Elements.ElementAt(xdoc.Root.Element("TBODY").Element("R1").Element(strTbl).Elements.Count - 1)
            Dim strD111 As String = xRec.Element(If(itbl = 0, "D111", "D119")).Value
            'Заполняется РегНБ1 и РегНБ2
            tbREGNB1.Text = strD111.Substring(0, 4)
            tbREGNB2.Text = strD111.Substring(5, 4)
            tbD_CLOSE.Text = xRec.Element(If(itbl = 0, "D113", "D121")).Value.Replace("/", ".")
            'Если заполнена Дата закрытия, форма признается по 181-И при дате закрытия начиная с 01.03.2018 и по 138-И при более ранней дате; если не заполнена - по 181-И
            If tbD_CLOSE.Text.Length > 0 Then
                If FormatDateForEqual(tbD_CLOSE.Text) >= FormatDateForEqual("01.03.2018") Then
                    rb181I.Checked = True
                Else
                    rb138I.Checked = True
                End If
            Else
                rb181I.Checked = True
            End If

            ' FindString matches items by prefix, so a code such as "6.1.3" finds the item "6.1.3
            ' - text"; an empty code or no match leaves nothing selected.
            Dim sO_CLOSE As String = xRec.Element(If(itbl = 0, "D114", "D122")).Value
            ' The payer branch runs only when the selected reason contains 6.1.3 and Razdel8 has
            ' children; its data is then copied into the main resident fields. Otherwise the main
            ' resident comes from the sender tab.
            cmbO_CLOSE.SelectedIndex = If(sO_CLOSE.Length > 0, cmbO_CLOSE.FindString(xRec.Element(If(itbl = 0, "D114", "D122")).Value), -1)
                'В случае, если O_CLOSE=6.1.3, и в поле Рег.номер/код по Перечню признания права собственности заполнен РегНомер
                If cmbO_CLOSE.Text.Trim.IndexOf("6.1.3") > -1 _
                    AndAlso xdoc.Root.Element("TBODY").Element("R1").Element("Razdel8").Elements.Count > 0 Then

                    'Заполнение данных вкладки "Резидент" вкладки "Резидент-плательщик"
                    tbOGRN2.Text = xdoc.Root.Element("TBODY").Element("R1").Element("Razdel8").Element("Rec").Element("RegNumN").Value
                    tbDGR2.Text = xdoc.Root.Element("TBODY").Element("R1").Element("Razdel8").Element("Rec").Element("RegDateN").Value.Replace("/", ".")
                    strINN = xdoc.Root.Element("TBODY").Element("R1").Element("Razdel8").Element("Rec").Element("InnN").Value
                    If strINN.IndexOf("/") > -1 Then
                        Dim indexKPP As Integer = strINN.IndexOf("/")
                        tbINN2.Text = strINN.Substring(0, indexKPP)
                        tbKPP2.Text = strINN.Substring(indexKPP + 1, strINN.Length - indexKPP - 1)
                    Else
                        tbINN2.Text = strINN : tbKPP2.Text = ""
                    End If
                    tbDOCUMENT_NUMBER.Text = xdoc.Root.Element("TBODY").Element("R1").Element("Razdel8").Element("Rec").Element("DocNum").Value
                    tbDOCUMENT_DATE.Text = xdoc.Root.Element("TBODY").Element("R1").Element("Razdel8").Element("Rec").Element("DocDate").Value.Replace("/", ".")

                    'Заполнение данных вкладки "Резидент" вкладки "Резидент-отправитель"
                    tbOGRN.Text = tbOGRN2.Text
                    tbDGR.Text = tbDGR2.Text
                    tbINN.Text = tbINN2.Text
                    tbKPP.Text = tbKPP2.Text

                    ' The box is ticked silently: its handler would copy the main fields back over
                    ' the payer fields.
                    CheckWithoutEvent(chkFillResidentN, True)
                Else
                    'Заполнение данных вкладки "Резидент" вкладки "Резидент-отправитель"
                    tbOGRN.Text = tbOGRN1.Text
                    tbDGR.Text = tbDGR1.Text
                    tbINN.Text = tbINN1.Text
                    tbKPP.Text = tbKPP1.Text

                    ' Silent tick for the same reason, with the sender-tab fields as the source
                    ' the main fields were copied from.
                    CheckWithoutEvent(chkFillResident, True)
                End If
            ' Reached only when every read above succeeded, and the caller then keeps the filled
            ' fields.
            BCCAS.Message.Information("Данные запроса заполнены.", _
                        "Во избежание отправки в Банк России запроса с недостоверными сведениями следует убедиться, что информация запроса, заполненная на основе данных xml-файла ВБК, достоверна и актуальна." & vbCrLf & _
                        "При необходимости скорректируйте данные запроса.", _
                        Me.Text)

            Return True
        Catch ex As Exception
            BCCAS.Message.Error("Данные запроса не заполнены.", "Ошибка при чтении xml-файла " & vbCrLf & filename & " :" & vbCrLf & ex.Message, Me.Text)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Detaches the matching handler, sets the state and reattaches it, so the copy logic does not
    ''' run; any other checkbox is left unchanged.
    ''' </summary>
    Private Sub CheckWithoutEvent(ByVal chkControl As CheckBox, ByVal chkState As Boolean)
        If chkControl Is chkFillResident Then
            RemoveHandler chkFillResident.CheckedChanged, AddressOf chkFillResident_CheckedChanged
            chkFillResident.Checked = chkState
            AddHandler chkFillResident.CheckedChanged, AddressOf chkFillResident_CheckedChanged
        ElseIf chkControl Is chkFillResidentN Then
            RemoveHandler chkFillResidentN.CheckedChanged, AddressOf chkFillResidentN_CheckedChanged
            chkFillResidentN.Checked = chkState
            AddHandler chkFillResidentN.CheckedChanged, AddressOf chkFillResidentN_CheckedChanged
        End If
    End Sub

    ''' <summary>
    ''' Builds a row from D101-D103 and gives it an ID one above the largest existing
    ''' XML_VBK_IN_PART_ID: with IDs 1 and 3 present the new row gets 4, and an empty grid starts at
    ''' 1.
    ''' </summary>
    Private Sub AddPartner(ByVal xPartner As XElement)
        Dim NewPart As New Dictionary(Of String, Object)
        NewPart.Add("D101", xPartner.Element("D101").Value)
        NewPart.Add("D102", xPartner.Element("D102").Value)
        NewPart.Add("D103", xPartner.Element("D103").Value)
        Dim XML_VBK_IN_PART_ID As Integer = 1
        If gvIN_PART.RowCount > 0 Then
            ' Each row's ID cell is parsed as text, so a row with an empty or non-numeric ID
            ' throws here.
            XML_VBK_IN_PART_ID = (From r As DataGridViewRow In gvIN_PART.Rows Select Integer.Parse(r.Cells("XML_VBK_IN_PART_ID").Value)).Max + 1
        End If
        NewPart.Add("XML_VBK_IN_PART_ID", XML_VBK_IN_PART_ID)
        gvIN_PART.AddRow(NewPart)
    End Sub

#End Region

#Region " Заполнение списка доступных значений полей O_CLOSE "

    ''' <summary>
    ''' Rebuilds the closing-reason list from scratch, appending the description array of each
    ''' checked rule option; clearing the items also drops the current selection.
    ''' </summary>
    Private Sub Fill_O_CLOSE()
        cmbO_CLOSE.Items.Clear()
        If rb117I.Checked Then
            cmbO_CLOSE.Items.AddRange(constant.O_CLOSE_117I_DESC)
        End If
        If rb138I.Checked Then
            cmbO_CLOSE.Items.AddRange(O_CLOSE_138I_DESC)
        End If
        If rb181I.Checked Then
            cmbO_CLOSE.Items.AddRange(constant.O_CLOSE_181I_DESC)
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button being unchecked as well as the one being checked, so a
    ''' switch rebuilds the list twice and the last rebuild stands.
    ''' </summary>
    Private Sub rb117I_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb117I.CheckedChanged
        Fill_O_CLOSE()
    End Sub

    Private Sub rb138I_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb138I.CheckedChanged
        Fill_O_CLOSE()
    End Sub

    Private Sub rb181I_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb181I.CheckedChanged
        Fill_O_CLOSE()
    End Sub

#End Region

End Class
