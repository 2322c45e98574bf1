' Keeps the shared SVO filter as bit flags, changes it from the filter context menus, and turns it
' into a window title. The click handler maps the clicked item to one flag and updates Filter. It
' then refreshes the grid and brings the SVO document forward. GetFormName reads the same shared
' Filter, so the title follows the last click.
Imports System.ComponentModel
Imports BCCAS
Imports BCCAS.Data

Partial Public Class FrmMDI_SVO
    Inherits Form
    Implements MDI.IMDI

#Region "Filter"

    ''' <summary>
    ''' Flags combine freely, except the three form values, which the click handler treats as one
    ''' exclusive group; All and None are both zero, meaning no restriction.
    ''' </summary>
    <Flags()> _
    Public Enum FilterSVO
        All = &H0
        None = All
        ''Текущие сведения по УК
        CurrentUK = &H20
        ''с формой 181-И
        I_181 = &H40
        ''с формой 138-И
        I_138 = &H80
        ''с формой 117-И
        I_117 = &H100
        ''с корректировкой
        KOR = &H200
        ''только неавторизованные
        NoAuthorise = &H8000
    End Enum


    Private Sub SVOContextMenuFilter_ItemClicked( _
       ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) _
     Handles SVOContextMenuFilter.ItemClicked, menuFilterLawOptions.DropDownItemClicked
        Dim SVO As FilterSVO = Nothing
        Dim FilterDict = New With { _
            .CurrentUK = FilterSVO.CurrentUK, _
            .I_xxx = FilterSVO.I_181 Or FilterSVO.I_138 Or FilterSVO.I_117, _
            .KOR = FilterSVO.KOR, .NoAuthorise = FilterSVO.NoAuthorise}

        ' -1 marks an item not matched below, such as a submenu header; then nothing is changed or
        ' refreshed.
        SVO = -1
        Select Case e.ClickedItem.Name
            Case menuFilterAll.Name : SVO = FilterSVO.All
            Case menuFilterCurrentUK.Name : SVO = FilterSVO.CurrentUK
            Case menuFilter181.Name : SVO = FilterSVO.I_181
            Case menuFilter138.Name : SVO = FilterSVO.I_138
            Case menuFilter117.Name : SVO = FilterSVO.I_117
            Case menuFilterKOR.Name : SVO = FilterSVO.KOR
            Case menuFilterNoAuthorise.Name : SVO = FilterSVO.NoAuthorise
        End Select
        If SVO <> (-1) Then

            ' Zero is handled apart because HasFlag(0) is true for any mask, so the lookup below
            ' would pick the first group.
            If (SVO = 0) Then
                Filter = FilterSVO.All
            Else
                ' Picks the group mask that holds the clicked flag; the three form flags share one
                ' mask.
                Dim TypeSVO = (From f In {FilterDict.CurrentUK, FilterDict.I_xxx, FilterDict.KOR, FilterDict.NoAuthorise} Where f.HasFlag(SVO)).First

                ' A checked item clears its whole group; otherwise its flag replaces any other
                ' flag in the group, e.g. Filter &H280 (138 + KOR) and a click on 181 gives (&H280
                ' And Not &H1C0) Or &H40 = &H240.
                If CType(e.ClickedItem, ToolStripMenuItem).Checked Then
                    Filter = Filter And (Not TypeSVO)
                Else
                    Filter = SVO Or (Filter And (Not TypeSVO))
                End If
            End If

            RefreshSVO(RowSelect.Current, Nothing, Nothing)
            MDI.SelectDocument(MDI.MDIForm.SVO)
        End If
    End Sub

#End Region

    Public Shared Function GetFormName() As String
        Dim res As String
        If Filter = 0 Then
            res = "Справки о валютных операциях"
        Else
            Dim ss As String = ""

            If Filter.HasFlag(FilterSVO.CurrentUK) Then
                ss += "по текущему УК,  "
            End If
            ' ElseIf names only the first form flag set, in the order 181, 138, 117.
            If Filter.HasFlag(FilterSVO.I_181) Then
                ss += "по форме 181-И,  "
            ElseIf Filter.HasFlag(FilterSVO.I_138) Then
                ss += "по форме 138-И,  "
            ElseIf Filter.HasFlag(FilterSVO.I_117) Then
                ss += "по форме 117-И,  "
            End If
            If Filter.HasFlag(FilterSVO.KOR) Then
                ss += "с корректировкой,  "
            End If
            If Filter.HasFlag(FilterSVO.NoAuthorise) Then
                ss += "неавторизованные,  "
            End If
            ' Every fragment ends in a comma and two spaces; cutting three characters drops that
            ' trailing separator.
            res = "СВО  -  " & ss.Substring(0, ss.Length - 3)
        End If
        Return res
    End Function

#Region "Контекстное меню"

    Private Sub SVOContextMenuAdd_Opening( _
      ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
     Handles SVOContextMenuAdd.Opening
        ' Hides the add-VO item, and its separator with it, while the grid has no rows.
        SVOMenuAddVO.Available = GridSVO.RowCount > 0
        SVOMenuAddSeparatorVO.Available = SVOMenuAddVO.Available

    End Sub
#End Region

End Class
