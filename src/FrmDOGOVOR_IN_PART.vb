' Lets the user pick a counterparty to attach to a contract and adds it as a new row in the
' caller's grid. FillcmbIN_PART runs the IN_PART_SELECT procedure for the current bank and
' resident, loads the rows into DS_InPartner and puts their names in the combo box. Choosing an
' entry shows that partner's details. Saving checks the partner against the grid and then appends
' a row. Every handler treats the combo index as the row index of table 0, so the two must always
' be filled together.
Imports BCCAS
Imports BCCAS.Data
Imports System.Data.SqlClient

Partial Public Class FrmDOGOVOR_IN_PART

    ''' <summary>
    ''' Shared by all handlers. Row order in table 0 matches the combo item order.
    ''' </summary>
    Private DS_InPartner As New DataSet
    Dim BANK_ID As String
    Dim RESIDENT_ID As String

    ''' <summary>
    ''' The caller's grid. Its Tag, when set, holds the main partner's ID, and saved rows are
    ''' appended to it.
    ''' </summary>
    Dim gridPartners As GridView

    Sub New(ByRef _gridPartners As System.Windows.Forms.DataGridView, ByVal _RESIDENT_ID As Integer)
        InitializeComponent()
        gridPartners = _gridPartners
        ' Both IDs are kept as strings for the SQL parameters. RESIDENT_ID is converted back to
        ' Integer when opening the add-partner form.
        BANK_ID = Common.gBANK_ID.ToString.Trim
        RESIDENT_ID = _RESIDENT_ID.ToString
    End Sub

    Private Sub FrmDOGOVOR_IN_PART_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillcmbIN_PART()

        ' Audit users can still browse and search, but the add and save buttons are disabled.
        If Current.User.IsAUDIT Then
            btnAddIN_PART.Enabled = False
            btnSave.Enabled = False
        End If

        Common.SetLabelsBold(Me)
    End Sub

    Private Sub FillcmbIN_PART()
        Dim sqlDa As SqlDataAdapter
        Dim i As Integer
        Try
            ' Both the combo box and the DataSet are cleared before a reload, so items are not
            ' duplicated and indices stay aligned.
            cmbIN_PART.Items.Clear()
            DS_InPartner.Clear()
            sqlDa = New SqlDataAdapter("EXECUTE IN_PART_SELECT @BANK_ID     = @BANK_ID , @RESIDENT_ID = @RESIDENT_ID", Common.gConString)
            sqlDa.SelectCommand.Parameters.AddWithValue("@BANK_ID", BANK_ID)
            sqlDa.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
            sqlDa.SelectCommand.CommandTimeout = CInt(Common.gCommandTimeout)
            sqlDa.Fill(DS_InPartner, "IN_PART")
            ' With no rows the combo stays empty, SelectedIndex stays -1, and saving only shows a
            ' warning.
            If DS_InPartner.Tables(0).Rows.Count > 0 Then

                For i = 0 To DS_InPartner.Tables(0).Rows.Count - 1
                    cmbIN_PART.Items.Add(Trim(CStr(DS_InPartner.Tables(0).Rows(i).Item("NAMEP"))))
                Next

            End If
        Catch ex As Exception
            Common.MsgError("Ошибка чтения информации из таблицы IN_PART." & vbNewLine & ex.Message.ToString, _
                            "Сообщение об ошибке")
        Finally
            Common.gConString.Close()
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If cmbIN_PART.SelectedIndex = -1 Then
            Message.Warning("Выберите контрагента в списке.", Me.Text)
            Return
        End If

        ' The combo index is used directly as the DataSet row index.
        Dim PartnerID As String = DS_InPartner.Tables(0).Rows(cmbIN_PART.SelectedIndex).Item("PARTNER_ID").ToString

        If Check_DOGOVOR_IN_PART(PartnerID) Then

            ' Values come from the detail boxes filled by the selection handler. The affiliated
            ' flag is stored as "*" or an empty string.
            Dim r As New Dictionary(Of String, Object) From { _
                 {"DOG_IN_PART_ID", "0"}, _
                 {"PARTNER_ID", PartnerID}, _
                 {"NAMEP", cmbIN_PART.SelectedItem}, _
                 {"KODS", tbPARTNER_KODS.Text}, _
                 {"NAMES", tbPARTNER_NAMES.Text}, _
                 {"INN", tbINN.Text}, _
                 {"NAME_TYPE", tbTYPE_IN_PART.Text}, _
                 {"PRIZ_AFFILIATED", If(chkPRIZ_AFFILIATED.Checked, "*", "")}}
            gridPartners.AddRow(r)

            ' Moves the current cell to the last row in the same column.
            gridPartners.CurrentCell = gridPartners.Item(gridPartners.CurrentCell.ColumnIndex, gridPartners.RowCount - 1)

            Me.Close()
        End If
    End Sub

    Private Function Check_DOGOVOR_IN_PART(ByVal pPARTNER_ID As String) As Boolean
        Dim res As Boolean = True

        ' The main partner is rejected first. For example, Tag "15" blocks partner 15. Otherwise
        ' each grid row is scanned for a duplicate PARTNER_ID.
        If gridPartners.Tag IsNot Nothing AndAlso pPARTNER_ID = gridPartners.Tag.ToString Then
            Message.Warning("Данный контрагент является основным по контракту (договору).", Me.Text)
            res = False
        Else
            For Each r As System.Windows.Forms.DataGridViewRow In gridPartners.Rows
                If r.Cells("PARTNER_ID").Value.ToString = pPARTNER_ID Then
                    Message.Warning("Данный контрагент уже добавлен к данному контракту (договору).", Me.Text)
                    res = False
                    Exit For
                End If
            Next
        End If

        Return res
    End Function

    Private Sub btnFindIN_PART_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindIN_PART.Click
        ELSANOR.REFRESH.FindInCmb((cmbIN_PART), True, False, "", Nothing)
    End Sub

    Private Sub btnAddIN_PART_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddIN_PART.Click
        Dim OD As New FrmIn_PartnerD(Action.Insert, CInt(RESIDENT_ID), -1)
        Dim l As Integer
        OD.ShowDialog()
        ' A positive NewPARTNER_ID means a partner was created. The list is reloaded and the
        ' matching row selected, which fires SelectedIndexChanged and fills the details.
        If OD.NewPARTNER_ID > 0 Then
            FillcmbIN_PART()
            For l = 0 To DS_InPartner.Tables(0).Rows.Count - 1
                If DS_InPartner.Tables(0).Rows(l).Item("PARTNER_ID") = OD.NewPARTNER_ID Then
                    cmbIN_PART.SelectedIndex = l
                    Exit For
                End If
            Next

        End If
    End Sub

    Private Sub cmbIN_PART_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbIN_PART.SelectedIndexChanged
        Dim i As Integer = cmbIN_PART.SelectedIndex

        If i >= 0 Then
            With DS_InPartner
                ' The boxes are cleared first so that null columns show blank instead of the
                ' previous partner's values.
                tbPARTNER_KODS.Text = ""
                tbPARTNER_NAMES.Text = ""
                tbINN.Text = ""
                tbTYPE_IN_PART.Text = ""
                If Not IsDBNull(.Tables(0).Rows(i).Item("KODS")) Then
                    tbPARTNER_KODS.Text = .Tables(0).Rows(i).Item("KODS").ToString.Trim
                End If
                If Not IsDBNull(.Tables(0).Rows(i).Item("NAMES")) Then
                    tbPARTNER_NAMES.Text = .Tables(0).Rows(i).Item("NAMES").ToString.Trim
                End If
                If Not IsDBNull(.Tables(0).Rows(i).Item("INN")) Then
                    tbINN.Text = .Tables(0).Rows(i).Item("INN").ToString.Trim
                End If
                If Not IsDBNull(.Tables(0).Rows(i).Item("NAME_TYPE")) Then
                    tbTYPE_IN_PART.Text = CStr(.Tables(0).Rows(i).Item("NAME_TYPE"))
                End If
                ' The box is checked whenever PRIZ_AFFILIATED is non-null, whatever its value.
                chkPRIZ_AFFILIATED.Checked = Not IsDBNull(.Tables(0).Rows(i).Item("PRIZ_AFFILIATED"))
            End With
        End If
    End Sub
End Class
