''' <summary>
''' A selection dialog: the constructor sets captions and a kind filter from the contract code,
''' loads the client's contracts and credit agreements into gridDogovor through a stored procedure,
''' then narrows and positions the grid. The checkboxes and the kind combo each rebuild one row
''' filter through FilterRowsInGridDogovor. Selecting a row, by button or double-click, can warn
''' about a kind mismatch, then sets isDogovorSelect and closes. The caller reads DOGOVOR_INFO after
''' closing to get the chosen row.
''' </summary>
Public Class FrmDogovorSelection
#Region "== Public Definition =================================================================="
   Public ReadOnly Property DOGOVOR_INFO() As DataGridViewRow
      Get
         ' Returns Nothing if the form closed without a confirmed selection.
         If isDogovorSelect Then
            Return gridDogovor.CurrentRow
         Else
            Return Nothing
         End If
      End Get
   End Property
#End Region

#Region "== Module Routines ======================================================================"
   Private Sub FillListDogovor()
      Dim cmd As SqlClient.SqlCommand
      Dim result As BCCAS.Security.ExecuteQueryInfo

      cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_SELECT_BY_ID", CommandType.StoredProcedure)
      cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)          ' integer
      cmd.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)         ' integer
      cmd.Parameters.AddWithValue("@DOG_ID", 0)  ' integer
      ' Maps the type to the procedure's kind argument: 0 or less passes NULL (all kinds), 2
      ' passes "5", and 1 passes "1".
      cmd.Parameters.AddWithValue("@VID_KONTR", If(_UK_Type <= 0, DBNull.Value,
                                                   If(_UK_Type = 2, "5", _UK_Type.ToString)))

         result = BCCAS.Security.Sql.ExecuteQuery(cmd)
         ' On failure the grid keeps its previous data and only an error message is shown.
         If result.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            gridDogovor.UpdateDataSource(result.DT)
         Else
         BCCAS.Message.Error("Ошибка чтения информации списка контрактов / договоров Клиента Банка.",
                          result.Error, Me.Text)
      End If
   End Sub
   Private Sub FilterRowsInGridDogovor()
      Dim str As String = ""

      ' In UK mode only rows with PR_READY_SELECT set are offered, plus the agreement linked to
      ' the passed ps_id when one was found.
      If _openForm = MDI.MDIForm.UK Then
            str = "PR_READY_SELECT is not null"
            If _cur_dog_id_from <> 0 Then
                str = "(PR_READY_SELECT is not null or DOG_ID=" & _cur_dog_id_from & ")"
            End If
        End If
      If cmbVID_KONTR.SelectedIndex > 0 Then
         ' Index 0 is the inserted "all" entry, so only a real kind adds a condition, built from
         ' the item's first character; for example, an item starting with "5" gives "VID_KONTR =
         ' 5".
         str = IIf(str.Length = 0, "", str & " and ") & _
               "VID_KONTR = " & cmbVID_KONTR.Text.Substring(0, 1)
      End If
      If chkCurDogovor.Checked AndAlso _dog_id_from > 0 Then
         ' This replaces the whole filter built so far rather than appending, so the UK and kind
         ' conditions are dropped; the PR_LAST condition below is still added.
         str = "DOG_ID=" & _dog_id_from
      End If
      If chkLastNPP.Checked Then
         str = IIf(str.Length = 0, "", str & " and ") & "PR_LAST=1"
      End If
      gridDogovor.SetFilter(str)
   End Sub
#End Region

#Region "== Forms Routines ======================================================================"
#Region "== Definition =================================================================="
   Private _openForm As MDI.MDIForm
   Private _kod_contract As Integer
   Private _UK_Type As Integer      ' 0-контракты и договора; 1-контракты, 2-кредитные договора
   Private _resident_id As Integer
   Private _ps_id As Integer
   Private _cur_dog_id_from As Integer
   Private _dog_id_from As Integer
   Private _dog_npp_from As Integer

   Private isDogovorSelect As Boolean = False
#End Region

#Region "== Initialization ========================================================"
   Public Sub New(ByVal openfrom As MDI.MDIForm, ByVal resident_id As Integer,
                  Optional ByVal ps_id As Integer = 0, Optional ByVal dog_id As Integer = 0,
                  Optional ByVal dog_npp As Integer = 0,
                  Optional kod_contract As Integer = 0)
    InitializeComponent()
      _openForm = openfrom
      _resident_id = resident_id
      _ps_id = ps_id
      _dog_id_from = dog_id
      _dog_npp_from = dog_npp
        _kod_contract = kod_contract

        ' Codes not listed leave _UK_Type at 0 and the designer captions unchanged.
        Select Case _kod_contract
            Case 0
                Me.Text = "Выбор контракта (договора)"
                lbVID_KONTR.Text = "Код вида контракта (договора)"
                grbDogovor.Text = "Список контрактов (договоров)"
                _UK_Type = 0
            Case -1, 1, 2, 3, 4, 9
                Me.Text = "Выбор контракта"
                lbVID_KONTR.Text = "Код вида контракта"
                grbDogovor.Text = "Список контрактов"
                _UK_Type = 1
            Case -2, 5, 6
                Me.Text = "Выбор кредитного договора"
                lbVID_KONTR.Text = "Код вида кредитного договора"
                grbDogovor.Text = "Список кредитных договоров"
                _UK_Type = 2
        End Select
      cmbVID_KONTR.Items.Clear()
      ' The "all" entry goes in at index 0 after the kinds are read, which FilterRowsInGridDogovor
      ' relies on.
      Vid_KontrRead(cmbVID_KONTR, _UK_Type)
      cmbVID_KONTR.Items.Insert(0, "< все >")

      FillListDogovor()
      ' _cur_dog_id_from must be set before the lines below, because checking chkCurDogovor and
      ' setting the combo index both fire handlers that rebuild the filter.
      If _ps_id > 0 Then
         Dim str As String = Read_DOG_ID_by_PS_ID(_resident_id, _ps_id)
         ' An empty lookup result gives 0, so no extra DOG_ID exception is added to the UK filter.
         If str.Trim.Length > 0 Then
            _cur_dog_id_from = CInt(str.Trim)
         Else
            _cur_dog_id_from = 0
         End If
      End If
      If _dog_id_from > 0 Then
         chkCurDogovor.Visible = True
         ' Checking this fires chkCurDogovor_CheckedChanged, which disables the combo and filters
         ' the grid to that single agreement.
         chkCurDogovor.Checked = True
      Else
         chkCurDogovor.Visible = False
      End If

      cmbVID_KONTR.SelectedIndex = 0   ' все виды договоров

         ' Both parts of the key are needed to position the grid on the row that was passed in.
         If _dog_id_from <> 0 AndAlso _dog_npp_from <> 0 Then
         gridDogovor.SetCurrentRow(
                   New BCCAS.Data.PrimaryKey From {{"DOG_ID", _dog_id_from}, {"DOG_NPP", _dog_npp_from}})
      End If
        Dim ctrl As Control = Me
        Common.SetLabelsBold(ctrl)
   End Sub
#End Region

#Region "== Form Routines ========================================================"
   Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
      ' Only in UK mode with a positive contract code is the selected row's kind compared;
      ' answering No keeps the dialog open.
      If _openForm = MDI.MDIForm.UK AndAlso _kod_contract > 0 AndAlso
         gridDogovor.CurrentRow IsNot Nothing AndAlso
         Convert.ToInt32(gridDogovor.CurrentRow.Cells("VID_KONTR").Value) <> _kod_contract Then
         If BCCAS.Message.Question("Код вида контракта / договора не соответсвует коду вида контракта / договора в уникальном номере.", "Продолжить?", Me.Text, True) = Windows.Forms.DialogResult.No Then
            Exit Sub
         End If

      End If
      ' Closing without a current row leaves isDogovorSelect False, so the caller gets Nothing.
      If gridDogovor.CurrentRow IsNot Nothing Then
         isDogovorSelect = True
      End If
      Close()
   End Sub

   Private Sub chkLastNPP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLastNPP.CheckedChanged
      FilterRowsInGridDogovor()
   End Sub

   Private Sub chkCurDogovor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCurDogovor.CheckedChanged
      ' The kind combo is disabled while filtering to the current agreement, because that filter
      ' ignores the kind anyway.
      cmbVID_KONTR.Enabled = If(chkCurDogovor.Checked, False, True)
      FilterRowsInGridDogovor()
   End Sub

   Private Sub cmbVID_KONTR_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVID_KONTR.EnabledChanged
      If EnabledChangedByForm() Then Exit Sub
      ' Disabling resets the combo to "all", which fires SelectedIndexChanged and refilters.
      If Not cmbVID_KONTR.Enabled Then
         cmbVID_KONTR.SelectedIndex = 0
      End If
   End Sub

   Private Sub cmbVID_KONTR_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVID_KONTR.SelectedIndexChanged
      FilterRowsInGridDogovor()
   End Sub

   Private Sub gridDogovor_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridDogovor.CellDoubleClick
      ' Double-click goes through the same mismatch check and close as the button.
      If gridDogovor.CurrentRow IsNot Nothing Then
         btnSelect_Click(sender, EventArgs.Empty)
      End If
   End Sub

#End Region
#End Region

End Class
