Option Strict Off
Option Explicit On

Imports System.Windows.Forms

''' <summary>
''' One column of a tunable grid: the default position, width and header (NPP, Width, HeaderText)
''' and the user's (NPP_User, Width_User, HeaderText_User). Enabled False marks a column the user
''' cannot move or resize: the zero-width id columns and the check-box marks.
''' </summary>
Public Structure GridFrm
    Public NPP As Integer
    Public NPP_User As Integer
    Public HeaderText As String
    Public HeaderText_User As String
    Public MappingName As String
    Public Width As Integer
    Public Width_User As Integer
    Public Alignment As HorizontalAlignment
    Public Format As String
    Public Enabled As Boolean
End Structure

Partial Module TSGrids

    ''' <summary>
    ''' Index of the column style mapped to pColumnName among the first pTSColumnsCount styles of
    ''' pTS, the grid's column number for that field; -1 when no style maps it.
    ''' </summary>
    Public Function GetColNumberByName(ByVal pTS As DataGridTableStyle, ByVal pTSColumnsCount As Integer, ByVal pColumnName As String) As Integer
        Dim i As Integer

        For i = 0 To pTSColumnsCount - 1
            If pTS.GridColumnStyles(i).MappingName.Trim.ToUpper = pColumnName.Trim.ToUpper Then Return i
        Next
        Return -1

    End Function

    ''' <summary>
    ''' Builds pTS (created when Nothing) for table pTableName from the layout pGridFrm, in NPP_User
    ''' order with the user's widths when pFlagUser, else in NPP order with the default widths. The
    ''' layout is made first (MakeTSForGrid) if it is still empty. Hidden columns get width 0, so
    ''' pTSColumnsCount counts every column of the layout.
    ''' </summary>
    Public Sub SetTSForGrids(ByVal pNameFrm As String, ByVal pTableName As String, ByRef pTS As DataGridTableStyle, ByRef pTSColumnsCount As Integer, ByRef pGridFrm() As GridFrm, ByVal pFlagUser As Boolean)
        Dim Pos As Integer
        Dim k As Integer
        Dim Col As DataGridColumnStyle

        If pGridFrm(0).MappingName Is Nothing Then MakeTSForGrid(pNameFrm)

        If pTS Is Nothing Then pTS = New DataGridTableStyle
        pTS.GridColumnStyles.Clear()
        pTS.MappingName = pTableName
        pTSColumnsCount = 0

        For Pos = 0 To UBound(pGridFrm) - 1
            For k = 0 To UBound(pGridFrm) - 1
                If Pos = IIf(pFlagUser, pGridFrm(k).NPP_User, pGridFrm(k).NPP) Then
                    ' The marks (Enabled False with a width) are check boxes.
                    If Not pGridFrm(k).Enabled And pGridFrm(k).Width > 0 Then
                        Col = New DataGridBoolColumn
                        CType(Col, DataGridBoolColumn).AllowNull = False
                    Else
                        Col = New DataGridTextBoxColumn
                        CType(Col, DataGridTextBoxColumn).Format = pGridFrm(k).Format
                    End If
                    Col.MappingName = pGridFrm(k).MappingName
                    Col.HeaderText = pGridFrm(k).HeaderText
                    Col.Width = IIf(pFlagUser, pGridFrm(k).Width_User, pGridFrm(k).Width)
                    Col.Alignment = pGridFrm(k).Alignment
                    Col.NullText = ""
                    Col.ReadOnly = True
                    pTS.GridColumnStyles.Add(Col)
                    pTSColumnsCount += 1
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Takes the widths the user dragged in the grid back into Width_User of the tunable columns.
    ''' </summary>
    Public Sub SaveUsersWidthColForGrid(ByVal pTS As DataGridTableStyle, ByVal pTSColumnsCount As Integer, ByRef pGridFrm() As GridFrm)
        Dim i As Integer
        Dim k As Integer

        If pTS Is Nothing Then Exit Sub
        For i = 0 To pTSColumnsCount - 1
            For k = 0 To UBound(pGridFrm) - 1
                If pGridFrm(k).Enabled AndAlso pGridFrm(k).MappingName.Trim.ToUpper = pTS.GridColumnStyles(i).MappingName.Trim.ToUpper Then
                    pGridFrm(k).Width_User = pTS.GridColumnStyles(i).Width
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' On closing a form: the user layout of its grid pNameFrm (with the widths now in pTS when the
    ''' user layout is shown) is written to section "GRID" of gBCCASSETFileName under the keys
    ''' GetIniValuesTSForGrids reads, pNameFrm &amp; MappingName &amp; ".N" / ".W".
    ''' </summary>
    Public Sub SaveTuningForOneGridBeforeExit(ByVal pNameFrm As String, ByVal pTS As DataGridTableStyle, ByVal pTSColumnsCount As Integer, ByVal pFlagUser As Boolean)
        Dim aGridFrm() As GridFrm
        Dim k As Integer

        Select Case pNameFrm.Trim.ToUpper
            Case "Frm321P_MONITOR".ToUpper
                aGridFrm = gGridFrm321P_MONITOR
            Case "Frm321P_NOTSEND".ToUpper
                aGridFrm = gGridFrm321P_NOTSEND
            Case "Frm321P_SEND".ToUpper
                aGridFrm = gGridFrm321P_SEND
            Case "FrmDOGOVOR_OPLATA".ToUpper
                aGridFrm = gGridFrmDOGOVOR_OPLATA
            Case "Frm665CalcAmountPrevMonth".ToUpper
                aGridFrm = gGridF665_FIX
            Case "Frm664CalcAmountPrevMonth".ToUpper
                aGridFrm = gGridF664_FIX
            Case Else
                MsgBox("Ошибка! Нет описания списочной формы " + pNameFrm + " в процедуре TSGrids.SaveTuningForOneGridBeforeExit.")
                Exit Sub
        End Select

        ' A grid never shown has no layout and nothing to save.
        If pTS Is Nothing OrElse aGridFrm(0).MappingName Is Nothing Then Exit Sub
        If pFlagUser Then SaveUsersWidthColForGrid(pTS, pTSColumnsCount, aGridFrm)

        For k = 0 To UBound(aGridFrm) - 1
            INIFILES.SetPrivateIni("GRID", pNameFrm.Trim & aGridFrm(k).MappingName.Trim.ToUpper & ".N", aGridFrm(k).NPP_User.ToString, gBCCASSETFileName)
            If aGridFrm(k).Enabled Then
                INIFILES.SetPrivateIni("GRID", pNameFrm.Trim & aGridFrm(k).MappingName.Trim.ToUpper & ".W", aGridFrm(k).Width_User.ToString, gBCCASSETFileName)
            End If
        Next

    End Sub

End Module
