' Loads the list of payment directions into combo boxes and decides whether a pair of payment
' direction and operation code matches fixed code lists. Read_DIRECTION2 binds the stored
' procedure result as a data table with an extra leading entry. Read_DIRECTION fills the combo
' items with text built from each row, passing a document date, and reports its outcome as a
' numeric code. CheckDIR_AND_KODOP works only on the strings it is given and shares no state with
' the two loaders.
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Security

Partial Module VK

    ''' <summary>
    ''' Rebinds the combo to the direction table and then keeps or sets its selection: a nonzero
    ''' selectDirectionID wins, otherwise the value selected before the call is restored.
    ''' </summary>
    Public Sub Read_DIRECTION2(ByRef cmbDirection As ComboBox, Optional ByVal selectDirectionID As Integer = 0)
        Dim esr = Sql.ExecuteQuery(Current.Sql.NewSqlCommand("dbo.VID_OPLATA_DIRECTION_SELECT", CommandType.StoredProcedure))
        ' On a failed query the error is shown and the combo keeps its old data source and
        ' selection.
        If (esr.Status <> ExecuteCommandStatus.Ok) Then
            BCCAS.Message.Error("Ошибка чтения списка направлений платежа.", esr.Error, "Сообщение об ошибке")
            Return
        End If

        ' Prepends a row with KOD -1 and the caption "< все >" at index 0, ahead of the rows
        ' returned by the procedure.
        Dim r = esr.DT.NewRow()
        r.Item("KOD") = -1
        r.Item("NAME_DIRECTION") = "< все >"
        esr.DT.Rows.InsertAt(r, 0)

        ' The current value is read before DataSource is replaced, because rebinding changes the
        ' selection; an empty selection (Nothing) becomes 0. Example: if the -1 row was chosen, -1
        ' is kept and restored below, since only 0 counts as nothing selected.
        Dim selectedDirectionID As Integer = CInt(If(cmbDirection.SelectedValue, 0))
        cmbDirection.DataSource = esr.DT
        ' Clears the row that binding selects automatically, so with nothing to restore the combo
        ' shows no selection rather than the first row.
        cmbDirection.SelectedIndex = -1

        ' A selectDirectionID of 0 means no explicit choice was requested by the caller.
        If selectDirectionID = 0 Then
            If selectedDirectionID <> 0 Then cmbDirection.SelectedValue = selectedDirectionID
        Else
            cmbDirection.SelectedValue = selectDirectionID
        End If
    End Sub

    ''' <summary>
    ''' Fills Cmb.Items with text entries of the form KOD-NAME_DIRECTION and returns 0 on success, 8
    ''' when the procedure returns no rows and 16 when an exception is caught; with PR_Clear False
    ''' the new entries are appended to the existing items.
    ''' </summary>
    Public Function Read_DIRECTION(ByRef Cmb As ComboBox, ByVal sDATE_OPR As String, Optional ByVal sNameForm As String = "", Optional ByVal PR_Clear As Boolean = True) As Integer
        Read_DIRECTION = 0
        Dim ds As New DataSet
        Dim SQLComm As String
        Dim da As SqlDataAdapter
        Try

            ' Items are cleared before the query runs, so with PR_Clear True an empty result or an
            ' error leaves the combo empty.
            If PR_Clear Then Cmb.Items.Clear()
            ' The date goes into the command text as produced by FormatDateForSQL, not as a
            ' parameter object.
            SQLComm = "EXECUTE VID_OPLATA_DIRECTION_SELECT @D_DOC = " & FormatDateForSQL(sDATE_OPR)
            da = New SqlDataAdapter(SQLComm, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds)

            ' Only the first table of the filled DataSet is read.
            If ds.Tables(0).Rows.Count <= 0 Then
                Read_DIRECTION = 8
                MsgError("Справочник направлений платежа пуст.", "Сообщение")
                Exit Function
            End If

            For I = 0 To ds.Tables(0).Rows.Count - 1
                ' Example: a row with KOD 3 and NAME_DIRECTION "X" becomes the item "3-X".
                Cmb.Items.Add(ds.Tables(0).Rows.Item(I)("KOD") & "-" & ds.Tables(0).Rows.Item(I)("NAME_DIRECTION"))
            Next
        Catch ex As Exception
            Read_DIRECTION = 16
            MsgError("Ошибка чтения информации из таблицы VID_OPLATA_DIRECTION." & vbCrLf & ex.ToString, "Сообщение об ошибке")
            Exit Function
        Finally
            ' Runs on every exit path, including the early Exit Function for an empty list and the
            ' one in the Catch block.
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns False when the direction and operation code pair appears in one of the fixed lists
    ''' and True otherwise; blnChk138I picks which of two rule sets is applied, so the lists of one
    ''' set never affect the other.
    ''' </summary>
    Public Function CheckDIR_AND_KODOP(ByVal sDIRECTION As String, ByVal sKODOP As String, ByVal blnChk138I As Boolean) As Boolean
        ' True is the default and each matching block below only sets False, so the order of the
        ' blocks does not change the result.
        CheckDIR_AND_KODOP = True
        '==============================================================
        '              АВТОМАТИЧЕСКИЙ ПЕРЕХОД В КАРТОТЕКУ 1   
        'если со значением ПК в направлении платежа 1 все
        'коды операций с начальными двумя цифрами 11,21
        'и коды операций 12020,12040,12060,13020,30020,30040,50010,50020,50030,
        '55020
        'открыты для автоматич. перехода в картотеку 1
        If Not blnChk138I Then
            ' And binds tighter than Or in VB, so a term such as prefix "42" And not "42050" means
            ' every code starting with 42 except 42050. Range tests compare strings, not numbers:
            ' "52100" lies between "52010" and "52180" character by character, and a shorter
            ' string such as "5205" falls in that range too. Example: "61140" with direction "1"
            ' stays True because it is excluded here, while with direction "2" it matches the list
            ' below.
            If sDIRECTION = "1" And (Mid$(sKODOP, 1, 2) = "11" Or Mid$(sKODOP, 1, 2) = "21" Or
           sKODOP = "12020" Or sKODOP = "12040" Or sKODOP = "12060" Or
           sKODOP = "13020" Or sKODOP = "30020" Or sKODOP = "30040" Or
           Mid$(sKODOP, 1, 2) = "40" Or Mid$(sKODOP, 1, 2) = "42" And sKODOP <> "42050" Or sKODOP = "50010" Or sKODOP = "50020" Or
           sKODOP = "50030" Or sKODOP = "50070" Or Mid$(sKODOP, 1, 2) = "61" And sKODOP <> "61140" And sKODOP <> "61110" Or
           sKODOP = "70020" Or sKODOP = "70040" Or sKODOP = "70060" Or sKODOP = "70080" Or
           sKODOP >= "52010" And sKODOP <= "52180" Or
           sKODOP >= "53010" And sKODOP <= "53140" Or
           sKODOP >= "55010" And sKODOP <= "55060" Or
           sKODOP = "56060" Or sKODOP = "99030") Then
                CheckDIR_AND_KODOP = False
            End If

            'если со значением ПК в направлении платежа 2 все
            'коды операций с начальными двумя цифрами 10,20,41
            'и коды операций 12010,12030,12050,13010,30010,30030,50040,4-е значный код 54010
            'открыты для автоматич. перехода в картотеку 1
            If sDIRECTION = "2" And (Mid$(sKODOP, 1, 2) = "10" Or Mid$(sKODOP, 1, 2) = "20" Or
            sKODOP = "12010" Or sKODOP = "12030" Or sKODOP = "12050" Or
            sKODOP = "13010" Or sKODOP = "30010" Or sKODOP = "30030" Or
            Mid$(sKODOP, 1, 2) = "41" Or Mid$(sKODOP, 1, 2) = "43" And sKODOP <> "43050" Or sKODOP = "50040" Or
            sKODOP = "50050" Or sKODOP = "50060" Or sKODOP = "50080" Or sKODOP = "61140" Or sKODOP = "70010" Or
            sKODOP = "70030" Or sKODOP = "70050" Or sKODOP = "70070" Or sKODOP >= "54010" And sKODOP <= "54160" Or
            sKODOP >= "51010" And sKODOP <= "51170" Or
            sKODOP >= "55070" And sKODOP <= "55110" Or
            sKODOP = "56010" Or sKODOP = "99040") Then
                CheckDIR_AND_KODOP = False
            End If
        End If
        '=============================================================
        If blnChk138I Then
            'если со значением ПК в направлении платежа 1,Ф все
            'коды операций по 138Т ФЗ открыты для автоматич. перехода в картотеку 1
            If (sDIRECTION = "1" Or sDIRECTION = "Ф") And
               (sKODOP = "10800" Or sKODOP = "11100" Or sKODOP = "11200" Or
                sKODOP = "12060" Or sKODOP = "12800" Or
                sKODOP = "13020" Or sKODOP = "13800" Or sKODOP = "20500" Or
                sKODOP = "20500" Or sKODOP = "20800" Or sKODOP = "21100" Or
                sKODOP = "21200" Or sKODOP = "22800" Or sKODOP = "23100" Or
                sKODOP = "23110" Or sKODOP = "23200" Or sKODOP = "23210" Or
                sKODOP = "23300" Or
                sKODOP = "30020" Or sKODOP = "30040" Or sKODOP = "30800" Or
                sKODOP = "32015" Or sKODOP = "32025" Or sKODOP = "35040" Or
                sKODOP = "40030" Or sKODOP = "41800" Or sKODOP = "42015" Or
                sKODOP = "42035" Or sKODOP = "42050" Or sKODOP = "43800" Or
                sKODOP = "43850" Or sKODOP = "50100" Or sKODOP = "50110" Or
                sKODOP = "50800" Or sKODOP = "51800" Or sKODOP = "52210" Or
                sKODOP = "52215" Or sKODOP = "52230" Or sKODOP = "52235" Or
                sKODOP = "52250" Or sKODOP = "52255" Or
                sKODOP = "55210" Or sKODOP = "55230" Or sKODOP = "55250" Or
                sKODOP = "55800" Or sKODOP = "56060" Or sKODOP = "56800" Or
                sKODOP = "57010" Or sKODOP = "57015" Or sKODOP = "57025" Or
                sKODOP = "57800" Or sKODOP = "58010" Or sKODOP = "58800" Or
                sKODOP = "61170" Or sKODOP = "70020" Or sKODOP = "70040" Or
                sKODOP = "70060" Or sKODOP = "70095" Or sKODOP = "70105" Or
                sKODOP = "70115" Or sKODOP = "70125" Or sKODOP = "70205" Or
                sKODOP = "70800" Or sKODOP = "80120" Or sKODOP = "80120") Then
                ' In this rule set direction "Ф" is grouped with "1", and codes must match
                ' exactly, as no prefix or range tests are used.
                CheckDIR_AND_KODOP = False
            End If

            'если со значением ПК в направлении платежа 2,9,0 все
            'коды операций по 138Т ФЗ открыты для автоматич. перехода в картотеку 1
            If (sDIRECTION = "2" Or sDIRECTION = "9" Or sDIRECTION = "0") And
               (sKODOP = "10100" Or sKODOP = "10200" Or sKODOP = "10300" Or
                sKODOP = "11900" Or sKODOP = "12050" Or sKODOP = "12900" Or
                sKODOP = "13010" Or sKODOP = "13900" Or sKODOP = "20100" Or
                sKODOP = "20200" Or sKODOP = "21500" Or sKODOP = "21500" Or
                sKODOP = "21900" Or sKODOP = "22100" Or sKODOP = "22110" Or
                sKODOP = "22200" Or sKODOP = "22210" Or sKODOP = "22300" Or
                sKODOP = "23900" Or
                sKODOP = "30010" Or sKODOP = "30030" Or sKODOP = "30900" Or
                sKODOP = "32010" Or sKODOP = "32020" Or sKODOP = "35030" Or
                sKODOP = "40900" Or sKODOP = "41030" Or sKODOP = "42900" Or
                sKODOP = "42950" Or sKODOP = "43015" Or sKODOP = "43035" Or
                sKODOP = "43050" Or sKODOP = "50200" Or sKODOP = "50210" Or
                sKODOP = "50900" Or sKODOP = "51210" Or sKODOP = "51215" Or
                sKODOP = "51230" Or sKODOP = "51235" Or sKODOP = "51250" Or
                sKODOP = "51255" Or sKODOP = "52900" Or sKODOP = "55310" Or
                sKODOP = "55330" Or sKODOP = "55350" Or
                sKODOP = "55900" Or sKODOP = "56010" Or sKODOP = "56900" Or
                sKODOP = "57020" Or sKODOP = "57900" Or sKODOP = "58020" Or
                sKODOP = "58900" Or sKODOP = "61175" Or sKODOP = "61210" Or
                sKODOP = "70010" Or sKODOP = "70030" Or sKODOP = "70050" Or
                sKODOP = "70090" Or sKODOP = "70100" Or sKODOP = "70110" Or
                sKODOP = "70120" Or sKODOP = "70200" Or sKODOP = "70900" Or
                sKODOP = "80121") Then
                ' Directions "9" and "0" share this list with "2"; a direction named in neither
                ' list, such as "3", leaves the result True.
                CheckDIR_AND_KODOP = False
            End If
        End If
    End Function

End Module
