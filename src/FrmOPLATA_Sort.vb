''' <summary>
''' Lets the user pick up to three sort fields, each ascending or descending, and passes them to
''' FrmOTСHET_OPLATA_2 as one ORDER BY-style string in its SelectionFormula. On click,
''' btnPrint_Click first rejects any field chosen twice. It then maps each combo's SelectedIndex
''' through ArrayFields and joins the non-empty picks in combo order with commas before closing the
''' form.
''' </summary>
Public Class FrmOPLATA_Sort
    ''' <summary>
    ''' Indexed by each combo's SelectedIndex, so combo items must be in this order; the empty entry
    ''' 0 means "no sort", which is why every check below tests SelectedIndex &gt; 0.
    ''' </summary>
    Dim ArrayFields() As String = {"", "RESIDENTS.NAMER", "PS.N_PS", "SCHET.N_SCHET", "OPLATA.D_REFER", "OPLATA.DIRECTION", "OPLATA.KODOP", "OPLATA.VALP", "OPLATA.VALK", "OPLATA.KODS"}
    Private Sub FrmOPLATA_Sort_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SelectedIndex is -1 until set; defaulting to 0 lets the duplicate check and the
        ' ArrayFields lookup work. Earlier choices are kept because a modal form closed is only hidden.
        If cmbFieldFoSort1.SelectedIndex < 0 Then cmbFieldFoSort1.SelectedIndex = 0
        If cmbFieldFoSort2.SelectedIndex < 0 Then cmbFieldFoSort2.SelectedIndex = 0
        If cmbFieldFoSort3.SelectedIndex < 0 Then cmbFieldFoSort3.SelectedIndex = 0
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Only real picks are compared, so several combos left at 0 never clash; the first clash
        ' found shows its message, focuses that combo and exits before SelectionFormula is changed
        ' (e.g. 1=3, 2=3 reports the first combo).
        If cmbFieldFoSort1.SelectedIndex > 0 AndAlso (cmbFieldFoSort1.SelectedIndex = cmbFieldFoSort2.SelectedIndex Or cmbFieldFoSort1.SelectedIndex = cmbFieldFoSort3.SelectedIndex) Then
            Beep() : MsgBox("Проверьте, что поле 'Сортировать по' не является тем же.", MsgBoxStyle.Exclamation, Me.Text) : cmbFieldFoSort1.Focus() : Exit Sub
        ElseIf cmbFieldFoSort2.SelectedIndex > 0 AndAlso (cmbFieldFoSort2.SelectedIndex = cmbFieldFoSort1.SelectedIndex Or cmbFieldFoSort2.SelectedIndex = cmbFieldFoSort3.SelectedIndex) Then
            Beep() : MsgBox("Проверьте, что поле 'Затем по' не является тем же.", MsgBoxStyle.Exclamation, Me.Text) : cmbFieldFoSort2.Focus() : Exit Sub
        ElseIf cmbFieldFoSort3.SelectedIndex > 0 AndAlso (cmbFieldFoSort3.SelectedIndex = cmbFieldFoSort1.SelectedIndex Or cmbFieldFoSort3.SelectedIndex = cmbFieldFoSort2.SelectedIndex) Then
            Beep() : MsgBox("Проверьте, что поле 'В последнюю очередь, по' не является тем же.", MsgBoxStyle.Exclamation, Me.Text) : cmbFieldFoSort3.Focus() : Exit Sub
        End If

        ' The string is rebuilt from empty on each click, so earlier results never accumulate.
        FrmOTСHET_OPLATA_2.SelectionFormula = ""
        If cmbFieldFoSort1.SelectedIndex > 0 Then
            FrmOTСHET_OPLATA_2.SelectionFormula = FrmOTСHET_OPLATA_2.SelectionFormula & ArrayFields(cmbFieldFoSort1.SelectedIndex)
            ' Only a checked ASC button gives ASC; any other state gives DESC.
            If AscOrDesc11.Checked Then
                FrmOTСHET_OPLATA_2.SelectionFormula = FrmOTСHET_OPLATA_2.SelectionFormula & " ASC"
            Else
                FrmOTСHET_OPLATA_2.SelectionFormula = FrmOTСHET_OPLATA_2.SelectionFormula & " DESC"
            End If
        Else
            FrmOTСHET_OPLATA_2.SelectionFormula = ""
        End If

        If cmbFieldFoSort2.SelectedIndex > 0 Then
            ' The comma goes in only after an earlier term, so skipping the first combo leaves no
            ' leading separator.
            If Len(FrmOTСHET_OPLATA_2.SelectionFormula.Trim) <> 0 Then FrmOTСHET_OPLATA_2.SelectionFormula = FrmOTСHET_OPLATA_2.SelectionFormula & ", "
            FrmOTСHET_OPLATA_2.SelectionFormula = FrmOTСHET_OPLATA_2.SelectionFormula & ArrayFields(cmbFieldFoSort2.SelectedIndex)
            If AscOrDesc21.Checked Then
                FrmOTСHET_OPLATA_2.SelectionFormula = FrmOTСHET_OPLATA_2.SelectionFormula & " ASC"
            Else
                FrmOTСHET_OPLATA_2.SelectionFormula = FrmOTСHET_OPLATA_2.SelectionFormula & " DESC"
            End If
        End If

        If cmbFieldFoSort3.SelectedIndex > 0 Then
            ' E.g. combo 1 = 7 with ASC, combo 2 = 0, combo 3 = 4 with DESC gives "OPLATA.VALP
            ' ASC, OPLATA.D_REFER DESC".
            If Len(FrmOTСHET_OPLATA_2.SelectionFormula.Trim) <> 0 Then FrmOTСHET_OPLATA_2.SelectionFormula = FrmOTСHET_OPLATA_2.SelectionFormula & ", "
            FrmOTСHET_OPLATA_2.SelectionFormula = FrmOTСHET_OPLATA_2.SelectionFormula & ArrayFields(cmbFieldFoSort3.SelectedIndex)
            If AscOrDesc31.Checked Then
                FrmOTСHET_OPLATA_2.SelectionFormula = FrmOTСHET_OPLATA_2.SelectionFormula & " ASC"
            Else
                FrmOTСHET_OPLATA_2.SelectionFormula = FrmOTСHET_OPLATA_2.SelectionFormula & " DESC"
            End If
        End If
        ' Closed, not hidden: under Mono a modal dialog only hidden leaves its owner disabled. Closing a modal dialog
        ' only hides it, so this instance and its choices are kept for the next opening.
        Me.Close()
    End Sub
End Class
