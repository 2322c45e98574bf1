''' <summary>
''' Lets the user choose which columns of one list grid are shown and in what order, and stores that
''' choice in a shared GridFrm array. The caller sets Tag to a grid key. FillLstBsUser,
''' btnSave_Click and FillLstBsDefaultAndSave each branch on that key to pick the array and, for
''' most keys, the target form's table style. Two list boxes show the header texts of visible and
''' hidden columns, and two combo boxes hold each column's MappingName at the same index, so every
''' move must change both members of a pair in the same way. Saving turns the list order into
''' NPP_User and Width_User values and hands the array to SetTSForGrids; btnRestore is enabled after
''' any unsaved change.
''' </summary>
Public Class FrmTSGridsTuning
    
    ''' <summary>
    ''' Starts from the saved user layout; Restore stays disabled because nothing has changed yet,
    ''' so there is nothing to undo.
    ''' </summary>
    Private Sub FrmTSGridsTuning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FillLstBsUser()
        SetBtns()
        btnRestore.Enabled = False

    End Sub

#Region "Заполнение списков"

    ''' <summary>
    ''' Loads the lists from the user layout of the grid chosen by Tag and sets the window caption
    ''' to match. Tag is trimmed and upper-cased before it is compared, so its case does not matter.
    ''' A missing Tag becomes an empty key, which falls to the error message and leaves the lists as
    ''' they were. Both payment keys edit the same array, gGridFrmDOGOVOR_OPLATA.
    ''' </summary>
    Private Sub FillLstBsUser()

        Dim s1 As String = ""

        If Tag Is Nothing Then
            s1 = ""
        Else
            s1 = CStr(Tag)
        End If

        Select Case s1.Trim.ToUpper
            Case "Frm321P_MONITOR".ToUpper()
                Text = "Настройка формы 321-П (Список обнаруженных операций)"
                MakeLstBsUser(gGridFrm321P_MONITOR)
            Case "Frm321P_NOTSEND".ToUpper
                Text = "Настройка формы 321-П (Список операций для выгрузки в файл)"
                MakeLstBsUser(gGridFrm321P_NOTSEND)
            Case "Frm321P_SEND".ToUpper
                Text = "Настройка формы 321-П (Список выгруженных операций)"
                MakeLstBsUser(gGridFrm321P_SEND)
            Case "FrmDOGOVOR_Contract_OPLATA".ToUpper
                Text = "Настройка списка Платежей по контракту (форма Контрактов (Договоров))"
                MakeLstBsUser(gGridFrmDOGOVOR_OPLATA)
            Case "FrmDOGOVOR_Credit_OPLATA".ToUpper
                Text = "Настройка списка Платежей по договору (форма Договоров)"
                MakeLstBsUser(gGridFrmDOGOVOR_OPLATA)
            Case "Frm665CalcAmountPrevMonth".ToUpper
                Text = "Настройка Журнала фиксации состояния отчетности"
                MakeLstBsUser(gGridF665_FIX)
            Case "Frm664CalcAmountPrevMonth".ToUpper
                Text = "Настройка Журнала фиксации состояния отчетности"
                MakeLstBsUser(gGridF664_FIX)
            Case Else
                MsgBox("Ошибка! Нет описания списочной формы " & s1 & " в процедуре FillLstBsUser.")
        End Select

    End Sub

    ''' <summary>
    ''' Resets the chosen grid to its default layout. It rebuilds the lists from NPP and Width,
    ''' copies those defaults into the user fields, marks the user flag and rebuilds the target
    ''' table style. The success message appears, and Restore is disabled, only when the key matched
    ''' one of the cases.
    ''' </summary>
    Private Sub FillLstBsDefaultAndSave()

        Dim flag_Success As Boolean = False
        Dim s1 As String = ""

        If Tag Is Nothing Then
            s1 = ""
        Else
            s1 = Tag.ToString
        End If

        Select Case s1.Trim.ToUpper

            Case "Frm321P_MONITOR".ToUpper()

                MakeLstBsDefault(gGridFrm321P_MONITOR)
                SaveTSDefaultTuning(gGridFrm321P_MONITOR)
                gGridFrm321P_MONITOR_Flag_User = True
                SetTSForGrids("Frm321P_MONITOR", "MONITOR", _
                              Frm321P.FTS_MONITOR, Frm321P.FTS_MONITORColumnsCount, gGridFrm321P_MONITOR, gGridFrm321P_MONITOR_Flag_User)
                flag_Success = True

            Case "Frm321P_NOTSEND".ToUpper

                MakeLstBsDefault(gGridFrm321P_NOTSEND)
                SaveTSDefaultTuning(gGridFrm321P_NOTSEND)
                gGridFrm321P_NOTSEND_Flag_User = True
                SetTSForGrids("Frm321P_NOTSEND", "KFM", _
                              Frm321P.FTS_NOTSEND, Frm321P.FTS_NOTSENDColumnsCount, gGridFrm321P_NOTSEND, gGridFrm321P_NOTSEND_Flag_User)
                flag_Success = True

            Case "Frm321P_SEND".ToUpper

                MakeLstBsDefault(gGridFrm321P_SEND)
                SaveTSDefaultTuning(gGridFrm321P_SEND)
                gGridFrm321P_SEND_Flag_User = True
                SetTSForGrids("Frm321P_SEND", "KFM_SEND", _
                              Frm321P.FTS_SEND, Frm321P.FTS_SENDColumnsCount, gGridFrm321P_SEND, gGridFrm321P_SEND_Flag_User)
                flag_Success = True

        ' Both payment keys share one array but rebuild the table style of a different form each;
        ' this call rebuilds only FrmDOGOVOR_Contract's style.
        Case "FrmDOGOVOR_Contract_OPLATA".ToUpper

            MakeLstBsDefault(gGridFrmDOGOVOR_OPLATA)
                SaveTSDefaultTuning(gGridFrmDOGOVOR_OPLATA)
                gGridFrmDOGOVOR_OPLATA_Flag_User = True
                SetTSForGrids("FrmDOGOVOR_OPLATA", "OPLATA", _
                              FrmDOGOVOR_Contract.tsGridOPLATA, FrmDOGOVOR_Contract.tsGridOPLATAColumnsCount, gGridFrmDOGOVOR_OPLATA, gGridFrmDOGOVOR_OPLATA_Flag_User)
                flag_Success = True

        ' Same array as the Contract case above, but only FrmDOGOVOR_Credit's table style is
        ' rebuilt here.
        Case "FrmDOGOVOR_Credit_OPLATA".ToUpper

            MakeLstBsDefault(gGridFrmDOGOVOR_OPLATA)
                SaveTSDefaultTuning(gGridFrmDOGOVOR_OPLATA)
                gGridFrmDOGOVOR_OPLATA_Flag_User = True
                SetTSForGrids("FrmDOGOVOR_OPLATA", "OPLATA", _
                              FrmDOGOVOR_Credit.tsGridOPLATA, FrmDOGOVOR_Credit.tsGridOPLATAColumnsCount, gGridFrmDOGOVOR_OPLATA, gGridFrmDOGOVOR_OPLATA_Flag_User)
                flag_Success = True

            Case "Frm665CalcAmountPrevMonth".ToUpper

                ' No window keeps a table style of this journal's grid to rebuild here; the layout
                ' is taken where gGridF665_FIX is next built into one.
                MakeLstBsDefault(gGridF665_FIX)
                SaveTSDefaultTuning(gGridF665_FIX)
                gGridF665_FIX_Flag_User = True
                flag_Success = True

            Case "Frm664CalcAmountPrevMonth".ToUpper

                MakeLstBsDefault(gGridF664_FIX)
                SaveTSDefaultTuning(gGridF664_FIX)
                gGridF664_FIX_Flag_User = True
                SetTSForGrids("Frm664CalcAmountPrevMonth", "F664_FIX", _
                              Frm664CalcAmountPrevMonth.FTS_FIX, Frm664CalcAmountPrevMonth.FTS_FIXColumnsCount, gGridF664_FIX, gGridF664_FIX_Flag_User)
                flag_Success = True

            Case Else
                MsgBox("Ошибка! Нет описания списочной формы " & s1 & " в процедуре FillLstBsDefaultAndSave.")

        End Select

        If flag_Success Then
            MsgBox("Настройки по умолчанию применены.", MsgBoxStyle.Information, Me.Text)
            btnRestore.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds both list pairs in NPP_User order. Enabled columns with Width_User above zero go to
    ''' the visible lists and the rest go to the hidden lists; disabled columns are never listed.
    ''' Example: elements 0, 1 and 2 have NPP_User 2, 0 and 1 and Width_User 50, 0 and 80. Position
    ''' 0 sends element 1 to the hidden lists, position 1 puts element 2 first in the visible lists,
    ''' and position 2 puts element 0 after it.
    ''' </summary>
    Private Sub MakeLstBsUser(ByRef pGridFrm() As GridFrm)

        Dim Pos As Int32 = 0
        Dim Pos1 As Int32 = 0

        LstBVisible.Items.Clear()
        LstBNotVisible.Items.Clear()
        CBVisible.Items.Clear()
        CBNotVisible.Items.Clear()

        ' The outer loop walks positions 0 to UBound-1 and the inner loop finds the elements
        ' holding each one. Elements that share a position are added in array order, and an
        ' NPP_User outside that range is never shown.
        For Pos = 0 To UBound(pGridFrm) - 1

            For Pos1 = 0 To UBound(pGridFrm) - 1

                If Pos = pGridFrm(Pos1).NPP_User And pGridFrm(Pos1).Enabled Then

                    If pGridFrm(Pos1).Width_User > 0 Then

                        LstBVisible.Items.Add(pGridFrm(Pos1).HeaderText_User)
                        CBVisible.Items.Add(pGridFrm(Pos1).MappingName)

                    Else

                        LstBNotVisible.Items.Add(pGridFrm(Pos1).HeaderText_User)
                        CBNotVisible.Items.Add(pGridFrm(Pos1).MappingName)

                    End If

                End If

            Next

        Next

    End Sub

    ''' <summary>
    ''' Works like MakeLstBsUser, but order and visibility come from the default NPP and Width. The
    ''' captions are still taken from HeaderText_User.
    ''' </summary>
    Private Sub MakeLstBsDefault(ByRef pGridFrm() As GridFrm)

        Dim Pos As Int32 = 0
        Dim Pos1 As Int32 = 0

        LstBVisible.Items.Clear()
        LstBNotVisible.Items.Clear()
        CBVisible.Items.Clear()
        CBNotVisible.Items.Clear()

        For Pos = 0 To UBound(pGridFrm) - 1

            For Pos1 = 0 To UBound(pGridFrm) - 1

                If Pos = pGridFrm(Pos1).NPP And pGridFrm(Pos1).Enabled Then

                    If pGridFrm(Pos1).Width > 0 Then

                        LstBVisible.Items.Add(pGridFrm(Pos1).HeaderText_User)
                        CBVisible.Items.Add(pGridFrm(Pos1).MappingName)

                    Else

                        LstBNotVisible.Items.Add(pGridFrm(Pos1).HeaderText_User)
                        CBNotVisible.Items.Add(pGridFrm(Pos1).MappingName)

                    End If

                End If

            Next

        Next

    End Sub

#End Region

#Region "Разные процедуры"

    ''' <summary>
    ''' Enables each button only when its action has something to act on. Up and to-first are
    ''' disabled at index 0, and down and to-last at the final index, so with a single row both
    ''' pairs are off. Save needs at least one visible column, so a layout with every column hidden
    ''' cannot be saved.
    ''' </summary>
    Private Sub SetBtns()

        btnRight.Enabled = False
        btnRightAll.Enabled = False

        If LstBNotVisible.Items.Count > 0 Then

            btnRightAll.Enabled = True

            If LstBNotVisible.SelectedIndex >= 0 Then

                btnRight.Enabled = True

            End If

        End If

        btnUp.Enabled = False
        BtnUpBegin.Enabled = False
        btnDown.Enabled = False
        BtnDownEnd.Enabled = False
        btnLeft.Enabled = False
        btnLeftAll.Enabled = False

        If LstBVisible.Items.Count > 0 Then

            btnLeftAll.Enabled = True

            If LstBVisible.SelectedIndex >= 0 Then

                btnUp.Enabled = True
                BtnUpBegin.Enabled = True
                btnDown.Enabled = True
                BtnDownEnd.Enabled = True
                btnLeft.Enabled = True

            End If

            If LstBVisible.SelectedIndex = 0 Then

                btnUp.Enabled = False
                BtnUpBegin.Enabled = False

            End If

            If LstBVisible.SelectedIndex = LstBVisible.Items.Count - 1 Then

                btnDown.Enabled = False
                BtnDownEnd.Enabled = False

            End If

        End If

        If LstBVisible.Items.Count > 0 Then
            btnSave.Enabled = True
        Else
            btnSave.Enabled = False

        End If

    End Sub

    Private Sub LstBNotVisible_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstBNotVisible.SelectedIndexChanged

        ' Keeps the combo's index equal to the list box's. Click_Down, Click_Up, ClickRight and
        ' ClickLeft read the combo's SelectedIndex and rely on this.
        CBNotVisible.SelectedIndex = LstBNotVisible.SelectedIndex

        SetBtns()

    End Sub

    Private Sub LstBVisible_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstBVisible.SelectedIndexChanged

        ' Same synchronisation for the visible pair, followed by a button refresh.
        CBVisible.SelectedIndex = LstBVisible.SelectedIndex

        SetBtns()

    End Sub

#End Region

#Region "Перемещение колонок"

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click

        If LstBVisible.SelectedIndex >= 0 Then

            Click_Down()

        End If


    End Sub

    ''' <summary>
    ''' Repeats Click_Down until SetBtns, run through the selection change, disables btnDown at the
    ''' last row. Example: with four rows and row 1 selected, the column moves to row 2, then to row
    ''' 3, and the loop stops.
    ''' </summary>
    Private Sub BtnDownEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDownEnd.Click

        If LstBVisible.SelectedIndex >= 0 Then

            Dim nIndex As Int32 = LstBVisible.SelectedIndex

            While btnDown.Enabled

                Click_Down()

            End While

            ' Puts the selection back at the starting index, so the highlight stays on the
            ' original row, which now holds the column that followed the moved one.
            LstBVisible.SelectedIndex = nIndex

        End If


    End Sub

    ''' <summary>
    ''' Swaps the selected row with the next one in both the list box and the combo, then moves the
    ''' selection down so it follows the column. It needs a row below the selection; SetBtns keeps
    ''' btnDown disabled on the last row.
    ''' </summary>
    Private Sub Click_Down()

        Dim s1 As String
        Dim s2 As String

        s1 = CStr(LstBVisible.Items(LstBVisible.SelectedIndex))
        s2 = CStr(CBVisible.Items(CBVisible.SelectedIndex))

        LstBVisible.Items(LstBVisible.SelectedIndex) = LstBVisible.Items(LstBVisible.SelectedIndex + 1)
        CBVisible.Items(CBVisible.SelectedIndex) = CBVisible.Items(CBVisible.SelectedIndex + 1)

        LstBVisible.Items(LstBVisible.SelectedIndex + 1) = s1
        CBVisible.Items(CBVisible.SelectedIndex + 1) = s2

        ' Setting the index raises SelectedIndexChanged, which moves the combo selection too and
        ' reruns SetBtns; the loop in BtnDownEnd_Click depends on this to stop.
        LstBVisible.SelectedIndex = LstBVisible.SelectedIndex + 1

        LstBVisible.Focus()
        btnRestore.Enabled = True

    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click

        If LstBVisible.SelectedIndex >= 0 Then

            Click_Up()

        End If

    End Sub

    Private Sub BtnUpBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpBegin.Click

        If LstBVisible.SelectedIndex >= 0 Then

            Dim nIndex As Int32 = LstBVisible.SelectedIndex

            While btnUp.Enabled

                Click_Up()

            End While

            ' As in BtnDownEnd_Click, the highlight returns to the starting row.
            LstBVisible.SelectedIndex = nIndex

        End If

    End Sub

    ''' <summary>
    ''' Mirror of Click_Down: swaps the selected row with the one above in both lists. It needs a
    ''' row above the selection, which SetBtns ensures by disabling btnUp at index 0.
    ''' </summary>
    Private Sub Click_Up()

        Dim s1 As String
        Dim s2 As String

        s1 = CStr(LstBVisible.Items(LstBVisible.SelectedIndex))
        s2 = CStr(CBVisible.Items(CBVisible.SelectedIndex))

        LstBVisible.Items(LstBVisible.SelectedIndex) = LstBVisible.Items(LstBVisible.SelectedIndex - 1)
        CBVisible.Items(CBVisible.SelectedIndex) = CBVisible.Items(CBVisible.SelectedIndex - 1)

        LstBVisible.Items(LstBVisible.SelectedIndex - 1) = s1
        CBVisible.Items(CBVisible.SelectedIndex - 1) = s2

        LstBVisible.SelectedIndex = LstBVisible.SelectedIndex - 1

        LstBVisible.Focus()
        btnRestore.Enabled = True

    End Sub

#End Region

#Region "Выход и восстановление"

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Discards unsaved moves by reloading the lists from NPP_User and Width_User as they were last
    ''' saved.
    ''' </summary>
    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click

        FillLstBsUser()
        SetBtns()
        btnRestore.Enabled = False

    End Sub

#End Region

#Region "Перемещение дует списка - кнопки и DoubleClick"

    Private Sub btnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRight.Click

        ClickRight()

    End Sub

    Private Sub btnLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeft.Click

        ClickLeft()

    End Sub

    ''' <summary>
    ''' Appends every visible column to the end of the hidden lists in its current order, then
    ''' empties the visible lists. SetBtns then disables Save.
    ''' </summary>
    Private Sub btnLeftAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeftAll.Click

        Dim Pos As Int32 = 0

        For Pos = 0 To LstBVisible.Items.Count - 1
            LstBNotVisible.Items.Add(LstBVisible.Items(Pos))
            CBNotVisible.Items.Add(CBVisible.Items(Pos))
        Next Pos

        LstBVisible.Items.Clear()
        LstBVisible.SelectedIndex = -1
        CBVisible.Items.Clear()

        SetBtns()
        btnRestore.Enabled = True

    End Sub

    ''' <summary>
    ''' Mirror of btnLeftAll_Click: every hidden column is appended to the end of the visible lists.
    ''' </summary>
    Private Sub btnRightAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRightAll.Click

        Dim Pos As Int32 = 0

        For Pos = 0 To LstBNotVisible.Items.Count - 1

            LstBVisible.Items.Add(LstBNotVisible.Items(Pos))
            CBVisible.Items.Add(CBNotVisible.Items(Pos))

        Next Pos

        LstBNotVisible.Items.Clear()
        LstBNotVisible.SelectedIndex = -1
        CBNotVisible.Items.Clear()

        SetBtns()
        btnRestore.Enabled = True

    End Sub

    ''' <summary>
    ''' Moves the selected hidden column to the end of the visible lists, then selects the row now
    ''' at the same index, or the last row if the removed one was last. Example: with three hidden
    ''' rows, removing row 2 leaves two, so row 1 is selected. Nothing happens when no row is
    ''' selected.
    ''' </summary>
    Private Sub ClickRight()

        If LstBNotVisible.SelectedIndex >= 0 Then

            LstBVisible.Items.Add(LstBNotVisible.Items(LstBNotVisible.SelectedIndex))
            CBVisible.Items.Add(CBNotVisible.Items(CBNotVisible.SelectedIndex))

            ' The index is saved before removal because removing the selected item changes the
            ' list box's selection, and the change handler copies that to the combo; the combo
            ' removal therefore cannot use its own SelectedIndex.
            Dim i As Int32 = LstBNotVisible.SelectedIndex
            LstBNotVisible.Items.Remove(LstBNotVisible.Items(LstBNotVisible.SelectedIndex))
            CBNotVisible.Items.Remove(CBNotVisible.Items(i))

            If LstBNotVisible.Items.Count > 0 Then

                If i > LstBNotVisible.Items.Count - 1 Then

                    LstBNotVisible.SelectedIndex = LstBNotVisible.Items.Count - 1

                Else

                    LstBNotVisible.SelectedIndex = i

                End If

            End If

            SetBtns()
            btnRestore.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Mirror of ClickRight: moves the selected visible column to the end of the hidden lists and
    ''' reselects at the same index or the new last row.
    ''' </summary>
    Private Sub ClickLeft()

        If LstBVisible.SelectedIndex >= 0 Then

            LstBNotVisible.Items.Add(LstBVisible.Items(LstBVisible.SelectedIndex))
            CBNotVisible.Items.Add(CBVisible.Items(CBVisible.SelectedIndex))

            Dim i As Int32 = LstBVisible.SelectedIndex

            LstBVisible.Items.Remove(LstBVisible.Items(LstBVisible.SelectedIndex))
            CBVisible.Items.Remove(CBVisible.Items(i))

            If LstBVisible.Items.Count > 0 Then

                If i > LstBVisible.Items.Count - 1 Then

                    LstBVisible.SelectedIndex = LstBVisible.Items.Count - 1

                Else

                    LstBVisible.SelectedIndex = i

                End If

            End If

            SetBtns()
            btnRestore.Enabled = True

        End If

    End Sub

    Private Sub LstBNotVisible_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstBNotVisible.DoubleClick

        ClickRight()

    End Sub

    Private Sub LstBVisible_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstBVisible.DoubleClick

        ClickLeft()

    End Sub

#End Region

#Region "Применение настроек пользователя"

    ''' <summary>
    ''' Writes the list order into the user layout of the grid chosen by Tag, marks its user flag
    ''' and rebuilds the target form's table style from the array. For an unknown Tag, nothing is
    ''' saved and Restore keeps its state.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim flag_Success As Boolean = False
        Dim s1 As String = ""

        If Tag Is Nothing Then
            s1 = ""
        Else
            s1 = Tag.ToString
        End If

        Select Case s1.Trim.ToUpper

            Case "Frm321P_MONITOR".ToUpper()

                SaveTSUserTuning(gGridFrm321P_MONITOR)
                gGridFrm321P_MONITOR_Flag_User = True
                SetTSForGrids("Frm321P_MONITOR", "MONITOR", _
                              Frm321P.FTS_MONITOR, Frm321P.FTS_MONITORColumnsCount, gGridFrm321P_MONITOR, gGridFrm321P_MONITOR_Flag_User)
                flag_Success = True

            Case "Frm321P_NOTSEND".ToUpper

                SaveTSUserTuning(gGridFrm321P_NOTSEND)
                gGridFrm321P_NOTSEND_Flag_User = True
                SetTSForGrids("Frm321P_NOTSEND", "KFM", _
                              Frm321P.FTS_NOTSEND, Frm321P.FTS_NOTSENDColumnsCount, gGridFrm321P_NOTSEND, gGridFrm321P_NOTSEND_Flag_User)
                flag_Success = True

            Case "Frm321P_SEND".ToUpper

                SaveTSUserTuning(gGridFrm321P_SEND)
                gGridFrm321P_SEND_Flag_User = True
                SetTSForGrids("Frm321P_SEND", "KFM_SEND", _
                              Frm321P.FTS_SEND, Frm321P.FTS_SENDColumnsCount, gGridFrm321P_SEND, gGridFrm321P_SEND_Flag_User)
                flag_Success = True

            Case "FrmDOGOVOR_Contract_OPLATA".ToUpper

                SaveTSUserTuning(gGridFrmDOGOVOR_OPLATA)
                gGridFrmDOGOVOR_OPLATA_Flag_User = True
                SetTSForGrids("FrmDOGOVOR_OPLATA", "OPLATA", _
                              FrmDOGOVOR_Contract.tsGridOPLATA, FrmDOGOVOR_Contract.tsGridOPLATAColumnsCount, gGridFrmDOGOVOR_OPLATA, gGridFrmDOGOVOR_OPLATA_Flag_User)
                flag_Success = True

            Case "FrmDOGOVOR_Credit_OPLATA".ToUpper

                SaveTSUserTuning(gGridFrmDOGOVOR_OPLATA)
                gGridFrmDOGOVOR_OPLATA_Flag_User = True
                SetTSForGrids("FrmDOGOVOR_OPLATA", "OPLATA", _
                              FrmDOGOVOR_Credit.tsGridOPLATA, FrmDOGOVOR_Credit.tsGridOPLATAColumnsCount, gGridFrmDOGOVOR_OPLATA, gGridFrmDOGOVOR_OPLATA_Flag_User)
                flag_Success = True

            Case "Frm665CalcAmountPrevMonth".ToUpper

                ' As in FillLstBsDefaultAndSave, there is no table style of this grid to rebuild.
                SaveTSUserTuning(gGridF665_FIX)
                gGridF665_FIX_Flag_User = True
                flag_Success = True

            Case "Frm664CalcAmountPrevMonth".ToUpper

                SaveTSUserTuning(gGridF664_FIX)
                gGridF664_FIX_Flag_User = True
                SetTSForGrids("Frm664CalcAmountPrevMonth", "F664_FIX", _
                              Frm664CalcAmountPrevMonth.FTS_FIX, Frm664CalcAmountPrevMonth.FTS_FIXColumnsCount, gGridF664_FIX, gGridF664_FIX_Flag_User)
                flag_Success = True

            Case Else
                MsgBox("Ошибка! Нет описания списочной формы " & s1 & " в процедуре FrmTSGridsTuning.btnSave_Click.")

        End Select

        If flag_Success Then
            MsgBox("Настройки применены.", MsgBoxStyle.Information, Me.Text)
            btnRestore.Enabled = False
        End If


    End Sub

    Private Sub btnDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefault.Click

        FillLstBsDefaultAndSave()
        SetBtns()

    End Sub

    ''' <summary>
    ''' Writes the list order into the array, matching rows by MappingName without regard to case.
    ''' Hidden columns get the lower positions and Width_User 0, and visible columns follow in list
    ''' order. Elements that appear in neither list keep their NPP_User.
    ''' </summary>
    Private Sub SaveTSUserTuning(ByRef pGridFrm() As GridFrm)

        Dim Pos As Int32 = 0
        Dim Pos1 As Int32 = 0
        Dim iCountCBNV As Int32 = CBNotVisible.Items.Count
        ' The offset makes the last listed column land on UBound-1, the highest position
        ' MakeLstBsUser scans. Example: with UBound 5, two visible and three hidden columns,
        ' iMinNPP is 0, so the hidden columns get 0, 1 and 2 and the visible ones get 3 and 4.
        Dim iMinNPP As Int32 = UBound(pGridFrm) - CBVisible.Items.Count - CBNotVisible.Items.Count

        For Pos = 0 To CBNotVisible.Items.Count - 1
            For Pos1 = 0 To UBound(pGridFrm) - 1
                If CBNotVisible.Items(Pos).ToString.Trim.ToUpper = pGridFrm(Pos1).MappingName.ToUpper Then

                    pGridFrm(Pos1).NPP_User = Pos + iMinNPP
                    pGridFrm(Pos1).Width_User = 0

                End If
            Next
        Next

        For Pos = 0 To CBVisible.Items.Count - 1
            For Pos1 = 0 To UBound(pGridFrm) - 1
                If CBVisible.Items(Pos).ToString.Trim.ToUpper = pGridFrm(Pos1).MappingName.ToUpper Then

                    pGridFrm(Pos1).NPP_User = Pos + iMinNPP + iCountCBNV
                    ' A column that was hidden has Width_User 0, so it gets its default width back
                    ' when it is shown; widths already set are kept.
                    If pGridFrm(Pos1).Width_User = 0 Then
                        pGridFrm(Pos1).Width_User = pGridFrm(Pos1).Width
                    End If

                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Copies each element's default position and width into its user fields, for indices 0 to
    ''' UBound-1.
    ''' </summary>
    Private Sub SaveTSDefaultTuning(ByRef pGridFrm() As GridFrm)

        Dim Pos As Int32 = 0

        For Pos = 0 To UBound(pGridFrm) - 1

            pGridFrm(Pos).NPP_User = pGridFrm(Pos).NPP
            pGridFrm(Pos).Width_User = pGridFrm(Pos).Width

        Next

    End Sub

#End Region

    Private Sub btnDown_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDown.MouseMove
    End Sub

    Private Sub btnUp_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnUp.MouseMove
    End Sub

    Private Sub BtnDownEnd_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnDownEnd.MouseMove
    End Sub

    Private Sub BtnUpBegin_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnUpBegin.MouseMove
    End Sub

    Private Sub btnLeft_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnLeft.MouseMove
    End Sub

    Private Sub btnRight_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnRight.MouseMove
    End Sub

    Private Sub btnLeftAll_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnLeftAll.MouseMove
    End Sub

    Private Sub btnRightAll_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnRightAll.MouseMove
    End Sub

End Class
