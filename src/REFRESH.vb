' Runs a modal search over the items of a combo box and moves its selection to the next or
' previous item whose displayed text contains the typed text. FindInCmb keeps one FrmFindInCmb
' open in a loop and reads which button closed it. It then either scans the items itself or hands
' the combo to the form's detail or joint search methods. When a residents DataSet is passed, its
' RESIDENT_ID column is first copied into the module-level aCmbRESIDENT_ID array, which keeps its
' contents between calls.
Option Explicit On

Module REFRESH
    ''=========================================================================================================================================
    Public aFindRESIDENT_ID() As Integer     '' список найденных RESIDENT_ID по поиску в Cmb_Residents
    Public intCurFindINDX As Integer '' текущий индекс найденного по aFindRESIDENT_ID
    Public aCmbRESIDENT_ID() As Integer
    ''' <summary>
    ''' Leaves aCmbRESIDENT_ID with one entry per row of the first table, in row order; with no rows
    ''' it keeps the single zero slot from the first ReDim. A DBNull in RESIDENT_ID makes
    ''' Convert.ToInt32 throw.
    ''' </summary>
    Private Sub FillaCmbRESIDENT_ID(DS As DataSet)
        Dim id As Long = 0
        ReDim aCmbRESIDENT_ID(0)
        For id = 0 To DS.Tables(0).Rows.Count - 1
            ReDim Preserve aCmbRESIDENT_ID(id)
            aCmbRESIDENT_ID(id) = Convert.ToInt32(DS.Tables(0).Rows(id)("RESIDENT_ID"))
        Next

    End Sub
    ''' <summary>
    ''' MyCmb is late-bound, so SelectedIndex, Items and DisplayMember are resolved only at run
    ''' time.
    ''' </summary>
    Public Sub FindInCmb(ByRef MyCmb As Object,
                         ByVal VisibleChkRegistr As Boolean,
                         Optional ByVal VisibleChkDetailFind As Boolean = False,
                         Optional ByVal sObjectFind As String = "",
                         Optional ByVal DS_Residents As DataSet = Nothing)

        Dim FindForm As New FrmFindInCmb
        ReDim aFindRESIDENT_ID(0)
        ' Without DS_Residents, aCmbRESIDENT_ID keeps whatever an earlier call stored.
        If Not IsNothing(DS_Residents) Then
            FillaCmbRESIDENT_ID(DS_Residents)
        End If

        Dim cnt As Integer
        Dim ok As Boolean
        Dim curIndxFind As Integer
        Dim tTextCmb As String
        Dim tTextFind As String

        Dim bFindDown As Boolean = True
        Dim bFindUp As Boolean = True

        FindForm.ChkRegistr.Visible = VisibleChkRegistr
        FindForm.ChkDetailFind.Visible = VisibleChkDetailFind
        FindForm.ObjectFind = sObjectFind


        cnt = 0
        ' The same form instance is shown again on each pass, so the search text and check boxes
        ' keep their state until the cancel result (3) ends the loop and the form is disposed.
        While cnt <> 3
            ' bFindDown and bFindUp are handed to the form's search methods and applied to the
            ' direction buttons before every display.
            FindForm.btnFindDown.Enabled = bFindDown
            FindForm.btnFindUp.Enabled = bFindUp

            cnt = FindForm.ShowDialog

            Select Case cnt
                Case 3        ''Отмена
                    Exit Select
                Case 1             ''В - вниз
                    If VisibleChkDetailFind And FindForm.ChkDetailFind.Checked Then
                        FindForm.DetailsFindDown(MyCmb, bFindDown, bFindUp)
                    Else
                        ok = False
                        ' Scanning starts one past the selection; with 5 items and index 2
                        ' selected it checks 3 and 4, with no selection (-1) it starts at 0, and
                        ' on the last item the loop is empty so the not-found message shows.
                        For curIndxFind = MyCmb.SelectedIndex + 1 To MyCmb.Items.Count - 1
                            ' Null items compare as empty text; DataRowView items use their
                            ' DisplayMember column, other items their ToString.
                            If DBNull.Value Is MyCmb.Items.Item(curIndxFind) Then '' пустой элемент cmb
                                tTextCmb = ""
                            Else '' не пустой элемент cmb

                                If TypeOf (MyCmb.Items.Item(curIndxFind)) Is DataRowView Then
                                    tTextCmb = DirectCast(MyCmb.Items.Item(curIndxFind), DataRowView).Item(MyCmb.DisplayMember).ToString
                                Else
                                    tTextCmb = MyCmb.Items.Item(curIndxFind).ToString
                                End If
                            End If
                            '' сравниваем с искомым
                            tTextFind = FindForm.tbFindText.Text.Trim

                            ' Unless ChkRegistr is checked, both sides are upper-cased so the
                            ' match ignores case; only the search text is trimmed.
                            If FindForm.ChkRegistr.Checked = False Then
                                tTextCmb = UCase(tTextCmb)
                                tTextFind = UCase(tTextFind)
                            End If

                            If InStr(1, tTextCmb, tTextFind) <> 0 Then
                                ok = True
                                Exit For
                            End If
                        Next curIndxFind
                        ' After Exit For, curIndxFind still holds the matching index; it is read
                        ' only when ok is set.
                        If ok Then
                            MyCmb.SelectedIndex = curIndxFind
                        Else
                            MsgBox("Информация не найдена." & vbNewLine &
                                    "Проверьте контекст и направление поиска.", MsgBoxStyle.Information, FindForm.Text)
                        End If
                    End If

                    Exit Select
                Case 2             ''В - вверх
                    If VisibleChkDetailFind And FindForm.ChkDetailFind.Checked Then
                        FindForm.DetailsFindUp(MyCmb, bFindDown, bFindUp)
                    Else
                        ok = False
                        ' Walks backwards from the item above the selection to index 0; with index
                        ' 3 selected it checks 2, 1, 0, and with index 0 or no selection nothing
                        ' is checked.
                        For curIndxFind = MyCmb.SelectedIndex - 1 To 0 Step -1

                            If DBNull.Value Is MyCmb.Items.Item(curIndxFind) Then
                                tTextCmb = ""
                            Else

                                If TypeOf (MyCmb.Items.Item(curIndxFind)) Is DataRowView Then
                                    tTextCmb = DirectCast(MyCmb.Items.Item(curIndxFind), DataRowView).Item(MyCmb.DisplayMember).ToString
                                Else
                                    tTextCmb = MyCmb.Items.Item(curIndxFind).ToString
                                End If
                            End If
                            '' сравниваем с искомым
                            tTextFind = FindForm.tbFindText.Text.Trim

                            If FindForm.ChkRegistr.Checked = False Then
                                tTextCmb = UCase(tTextCmb)
                                tTextFind = UCase(tTextFind)
                            End If

                            If InStr(1, tTextCmb, tTextFind) <> 0 Then
                                ok = True
                                Exit For
                            End If
                        Next curIndxFind
                        If ok Then
                            MyCmb.SelectedIndex = curIndxFind
                        Else
                            MsgBox("Информация не найдена." & vbNewLine &
                                    "Проверьте контекст и направление поиска.", MsgBoxStyle.Information, FindForm.Text)
                        End If
                    End If

                    Exit Select
                Case 4            ''найти - совместный поиск
                    FindForm.Find(MyCmb, bFindDown, bFindUp)
                    Exit Select
            End Select
        End While
        FindForm.Dispose()

    End Sub
End Module
