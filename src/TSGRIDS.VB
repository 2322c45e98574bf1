Partial Module TSGrids
    Public gGridFrm321P_MONITOR(37) As GridFrm 'Кол-во колонок грида плюс одна
    Public gGridFrm321P_MONITOR_Flag_User As Boolean = True

    Public gGridFrm321P_NOTSEND(26) As GridFrm 'Кол-во колонок грида плюс одна
    Public gGridFrm321P_NOTSEND_Flag_User As Boolean = True

    Public gGridFrm321P_SEND(14) As GridFrm 'Кол-во колонок грида плюс одна
    Public gGridFrm321P_SEND_Flag_User As Boolean = True

    Public gGridFrmDOGOVOR_OPLATA(39) As GridFrm 'Кол-во колонок грида плюс одна
    Public gGridFrmDOGOVOR_OPLATA_Flag_User As Boolean = True

    Public gGridF665_FIX(12) As GridFrm 'Кол-во колонок грида плюс одна
    Public gGridF665_FIX_Flag_User As Boolean = True

    Public gGridF664_FIX(13) As GridFrm 'Кол-во колонок грида плюс одна
    Public gGridF664_FIX_Flag_User As Boolean = True

    Public Sub MakeTSForGrid(ByVal pNameFrm As String)

        Select Case pNameFrm.Trim.ToUpper
            Case "Frm321P_MONITOR".ToUpper
                MakeTSForGridFrm321P_MONITOR()
            Case "Frm321P_NOTSEND".ToUpper
                MakeTSForGridFrm321P_NOTSEND()
            Case "Frm321P_SEND".ToUpper
                MakeTSForGridFrm321P_SEND()
            Case "FrmDOGOVOR_OPLATA".ToUpper
                MakeTSForGridFrmDOGOVOR_OPLATA()
            Case "Frm665CalcAmountPrevMonth".ToUpper
                MakeTSForGridFrm665CalcAmountPrevMonth()
            Case "Frm664CalcAmountPrevMonth".ToUpper
                MakeTSForGridFrm664CalcAmountPrevMonth()
            Case Else '(Добавлять значение через Add(Case "Frm_"))
                MsgBox("Ошибка! Нет описания списочной формы " + pNameFrm.ToString + " в процедуре TSForGrids.MakeTSForGrid.")
        End Select

    End Sub

End Module
