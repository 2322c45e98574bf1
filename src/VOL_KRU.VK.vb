' Reads reference data through stored procedures, either to fill form lists or to look up one
' field, and holds two helpers that pack checkbox choices into a single digit. Every reader builds
' a SqlDataAdapter on the shared connection gConString with timeout gCommandTimeout, fills a
' DataSet, reads its first table and closes gConString in Finally. The list readers fill a
' ComboBox or CheckedListBox and return 0 on success, 8 when the procedure returns no rows and 16
' on an exception. The lookups return a field of the first row, or an empty string.
' CalcValueForSave and CheckParamForIncludeFunDoble share a digit "0" to "7" in which ADD, EDIT
' and AUTOR each own one bit: 4, 2 and 1.
Partial Module VK

    ''' <summary>
    ''' Returns PR_USLUG from the first row that VIDOP_SELECT_BY_KOD returns for a code and
    ''' operation date. It returns an empty string when there are no rows, when the field is DBNull,
    ''' or after an error has been shown.
    ''' </summary>
    Public Function Read_VIDOP_BY_KOD(ByVal KOD As String, ByVal sDATE_OPR As String) As String

        ' Never assigned, so it stays 0 and only the first returned row is read.
        Dim RowIndex As Integer
        Dim ViolationsDS As New DataSet

        Read_VIDOP_BY_KOD = ""

        Try

            ' The code goes in as the @KOD parameter after trimming, so surrounding spaces never
            ' reach the procedure. The date is spliced into the command text in the form that
            ' FormatDateForSQL returns.
            Dim ViolationsDA = New SqlClient.SqlDataAdapter("EXECUTE VIDOP_SELECT_BY_KOD  @KOD   = @KOD" & _
                                                                    ", @D_DOC = " & FormatDateForSQL(sDATE_OPR), _
                                                                    gConString)
            ViolationsDA.SelectCommand.Parameters.AddWithValue("@KOD", KOD.Trim)

            ViolationsDA.SelectCommand.CommandTimeout = gCommandTimeout

            ViolationsDA.Fill(ViolationsDS)

            If ViolationsDS.Tables(0).Rows.Count > 0 Then

                If Convert.IsDBNull(ViolationsDS.Tables(0).Rows(RowIndex)("PR_USLUG")) Then
                    Read_VIDOP_BY_KOD = ""
                Else
                    Read_VIDOP_BY_KOD = ViolationsDS.Tables(0).Rows(RowIndex)("PR_USLUG").ToString
                End If

            End If

        Catch expError As Exception

            MsgError("Ошибка чтения информации из таблицы " & Chr(32) & "VIDOP." & vbNewLine & _
                                expError.ToString, "Сообщение об ошибке")

        Finally
            ' Runs on success, on an empty result and after an error, so the shared connection is
            ' left closed in each case.
            gConString.Close()

        End Try

    End Function


    ''' <summary>
    ''' Fills CBtoFill with one item per row of TYPES_VIOLATIONS_SELECT, using the text layout
    ''' chosen by typeview. DS is cleared before the fill, so afterwards it holds only these rows.
    ''' The combo itself is not cleared, so new items are appended after any items already there.
    ''' </summary>
    Public Function ReadTypesViolation(ByRef CBtoFill As ComboBox, ByRef DS As DataSet, _
                                       ByVal typeview As Integer) As Integer

        Dim Index As Integer

        Try

            Dim daTypesViolation = New SqlClient.SqlDataAdapter("EXECUTE TYPES_VIOLATIONS_SELECT", gConString)

            DS.Clear()

            daTypesViolation.SelectCommand.CommandTimeout = gCommandTimeout
            daTypesViolation.Fill(DS)

            If DS.Tables(0).Rows.Count <= 0 Then
                ' Nothing is added to the combo in this case, and the caller gets 8 instead of 0.
                Return 8
            End If

            For Index = 0 To DS.Tables(0).Rows.Count - 1

                ' A typeview other than 1 or 2 adds nothing for any row, yet the function still
                ' returns 0.
                Select Case typeview

                    Case 1

                        ' Produces text such as "<N_ACCEPT_AKT> от dd.MM.yyyy <N_PUNKT>", with the
                        ' date formatted from D_ACCEPT_AKT.
                        CBtoFill.Items.Add(DS.Tables(0).Rows(Index)("N_ACCEPT_AKT") & " от " & _
                                           Format(DS.Tables(0).Rows(Index)("D_ACCEPT_AKT"), "dd.MM.yyyy") & " " & DS.Tables(0).Rows(Index)("N_PUNKT"))

                    Case 2

                        CBtoFill.Items.Add(DS.Tables(0).Rows(Index)("N_ACCEPT_AKT"))

                End Select

            Next Index

            Return 0

        Catch expError As Exception
            ReadTypesViolation = 16

            MsgError("Ошибка чтения информации из таблицы" & Chr(32) & "TYPES_VIOLATIONS." & vbNewLine & _
                                expError.ToString, "Сообщение об ошибке")

        Finally
            gConString.Close()

        End Try


    End Function

    Public Function Read_ResidentsFor308P(ByRef CmbResidents As ComboBox, ByRef DS As DataSet) As Integer

        Dim Index As Integer

        Try
            ' Resets the id array to a single element holding 0. After an empty result or an
            ' error, that one element is what callers find.
            REFRESH.aCmbRESIDENT_ID = New Integer(0) {}

            Dim daResidents = New SqlClient.SqlDataAdapter("EXECUTE RESIDENTS_SELECT @BANK_ID  = " & gBANK_ID & _
                                                                ", @NSET     = @NSET, @FOR_308P = 1", gConString)
            ' A Nothing user NSET is sent as an empty string, so the parameter always carries a
            ' value.
            daResidents.SelectCommand.Parameters.AddWithValue("@NSET", If(gUserNSet, ""))


            daResidents.SelectCommand.CommandTimeout = gCommandTimeout
            daResidents.Fill(DS)

            If DS.Tables(0).Rows.Count <= 0 Then
                Return 8
            End If


            For Index = 0 To DS.Tables(0).Rows.Count - 1

                ' Type "U" rows show NAMER_S when it holds non-blank text, and every other row
                ' shows NAMER. For example, a "U" row with NAMER_S of "   " trims to length 0, so
                ' NAMER is shown instead.
                If (DS.Tables(0).Rows(Index)("TYPE").ToString = "U") And _
                                    (Not Convert.IsDBNull(DS.Tables(0).Rows(Index)("NAMER_S"))) And _
                                    (DS.Tables(0).Rows(Index)("NAMER_S").ToString.Trim.Length > 0) Then

                    CmbResidents.Items.Add(DS.Tables(0).Rows(Index)("NAMER_S").ToString.Trim)

                Else
                    CmbResidents.Items.Add(DS.Tables(0).Rows(Index)("NAMER").ToString.Trim)

                End If

                ' Grows the array by one slot per row and keeps earlier ids, so slot Index holds
                ' the id of the row added at the same position.
                ReDim Preserve REFRESH.aCmbRESIDENT_ID(Index)
                REFRESH.aCmbRESIDENT_ID(Index) = Convert.ToInt32(DS.Tables(0).Rows(Index)("RESIDENT_ID"))

            Next Index

            Return 0

        Catch expError As Exception
            Read_ResidentsFor308P = 16

            MsgError("Ошибка чтения информации из таблицы" & Chr(32) & "RESIDENTS." & vbNewLine & _
                                expError.ToString, "Сообщение об ошибке")

        Finally
            gConString.Close()

        End Try


    End Function

    ''' <summary>
    ''' Runs the same resident query as Read_ResidentsFor308P and collects the distinct, non-null
    ''' SERVICE_OFFICE values into Cmb. It shows no error message: an exception only returns 16.
    ''' </summary>
    Public Function Read_SERVICE_OFFICE_4498U(ByRef Cmb As ComboBox) As Integer
        ' Uses a local DataSet, so the rows do not reach the caller; only the combo items do.
        Dim DS As DataSet = New DataSet
        Dim Index As Integer

        Try

            Dim daResidents = New SqlClient.SqlDataAdapter("EXECUTE RESIDENTS_SELECT @BANK_ID  = " & gBANK_ID & _
                                                                ", @NSET     = @NSET, @FOR_308P = 1", gConString)
            daResidents.SelectCommand.Parameters.AddWithValue("@NSET", If(gUserNSet, ""))


            daResidents.SelectCommand.CommandTimeout = gCommandTimeout
            daResidents.Fill(DS)

            If DS.Tables(0).Rows.Count <= 0 Then
                Return 8
            End If


            For Index = 0 To DS.Tables(0).Rows.Count - 1
                If Not Convert.IsDBNull(DS.Tables(0).Rows(Index)("SERVICE_OFFICE")) Then
                    ' FindStringExact returns a negative index when no item matches. A value that
                    ' is already in the combo, whether from earlier rows or from before the call,
                    ' is therefore not added twice.
                    If Cmb.FindStringExact(DS.Tables(0).Rows(Index)("SERVICE_OFFICE").ToString.Trim) < 0 Then
                        Cmb.Items.Add(DS.Tables(0).Rows(Index)("SERVICE_OFFICE").ToString.Trim)
                    End If
                End If
            Next Index

            Return 0

        Catch expError As Exception
            Return 16
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the new digit for a stored value after one checkbox, selected by Mode, has been set
    ''' or cleared. ADD owns bit 4, EDIT owns bit 2 and AUTOR owns bit 1. A checked box sets the
    ''' mode's bit, an unchecked box clears it, and the other bits are kept. Example: "5" is 4+1,
    ''' and EDIT checked adds 2 to give "7"; "6" is 4+2, and ADD unchecked removes 4 to give "2".
    ''' </summary>
    Public Function CalcValueForSave(ByVal Mode As String, ByVal CheckedValue As Boolean, ByVal PredSaveValue As String) As String

        ' This default is what is returned when the value is not "0" to "7" or Mode is not ADD,
        ' EDIT or AUTOR, so such input comes back unchanged.
        CalcValueForSave = PredSaveValue

        Select Case PredSaveValue

            Case "0" '0

                Select Case Mode

                    Case "ADD"

                        If CheckedValue Then
                            CalcValueForSave = "4"
                        Else
                            CalcValueForSave = "0"
                        End If

                    Case "EDIT"

                        If CheckedValue Then
                            CalcValueForSave = "2"
                        Else
                            CalcValueForSave = "0"
                        End If

                    Case "AUTOR"

                        If CheckedValue Then
                            CalcValueForSave = "1"
                        Else
                            CalcValueForSave = "0"
                        End If

                End Select

            Case "1" '1

                Select Case Mode

                    Case "ADD"

                        If CheckedValue Then
                            CalcValueForSave = "5"
                        Else
                            CalcValueForSave = "1"
                        End If

                    Case "EDIT"

                        If CheckedValue Then
                            CalcValueForSave = "3"
                        Else
                            CalcValueForSave = "1"
                        End If

                    Case "AUTOR"

                        ' Value 1 has only the AUTOR bit, so AUTOR unchecked clears it to 0.
                        If CheckedValue Then
                            CalcValueForSave = "1"
                        Else
                            CalcValueForSave = "0"
                        End If

                End Select

            Case "2" '2

                Select Case Mode

                    Case "ADD"

                        If CheckedValue Then
                            CalcValueForSave = "6"
                        Else
                            CalcValueForSave = "2"
                        End If

                    Case "EDIT"

                        ' Value 2 is the EDIT bit alone, so EDIT unchecked gives 0 and EDIT
                        ' checked leaves it at 2.
                        If CheckedValue Then
                            CalcValueForSave = "2"
                        Else
                            CalcValueForSave = "0"
                        End If

                    Case "AUTOR"

                        If CheckedValue Then
                            CalcValueForSave = "3"
                        Else
                            CalcValueForSave = "2"
                        End If

                End Select

            Case "3" '3

                Select Case Mode

                    Case "ADD"

                        If CheckedValue Then
                            CalcValueForSave = "7"
                        Else
                            CalcValueForSave = "3"
                        End If

                    Case "EDIT"

                        If CheckedValue Then
                            CalcValueForSave = "3"
                        Else
                            CalcValueForSave = "1"
                        End If

                    Case "AUTOR"

                        If CheckedValue Then
                            CalcValueForSave = "3"
                        Else
                            CalcValueForSave = "2"
                        End If

                End Select

            Case "4" '4

                Select Case Mode

                    Case "ADD"

                        ' Value 4 already has the ADD bit, so ADD checked keeps 4 and ADD
                        ' unchecked drops it to 0.
                        If CheckedValue Then
                            CalcValueForSave = "4"
                        Else
                            CalcValueForSave = "0"
                        End If

                    Case "EDIT"

                        If CheckedValue Then
                            CalcValueForSave = "6"
                        Else
                            CalcValueForSave = "4"
                        End If

                    Case "AUTOR"

                        If CheckedValue Then
                            CalcValueForSave = "5"
                        Else
                            CalcValueForSave = "4"
                        End If

                End Select

            Case "5" '5

                Select Case Mode

                    Case "ADD"

                        If CheckedValue Then
                            CalcValueForSave = "5"
                        Else
                            CalcValueForSave = "1"
                        End If

                    Case "EDIT"

                        If CheckedValue Then
                            CalcValueForSave = "7"
                        Else
                            CalcValueForSave = "5"
                        End If

                    Case "AUTOR"

                        If CheckedValue Then
                            CalcValueForSave = "5"
                        Else
                            CalcValueForSave = "4"
                        End If

                End Select

            Case "6" '6

                Select Case Mode

                    Case "ADD"

                        If CheckedValue Then
                            CalcValueForSave = "6"
                        Else
                            CalcValueForSave = "2"
                        End If

                    Case "EDIT"

                        If CheckedValue Then
                            CalcValueForSave = "6"
                        Else
                            CalcValueForSave = "4"
                        End If

                    Case "AUTOR"

                        If CheckedValue Then
                            CalcValueForSave = "7"
                        Else
                            CalcValueForSave = "6"
                        End If

                End Select

            Case "7" '7

                Select Case Mode

                    Case "ADD"

                        If CheckedValue Then
                            CalcValueForSave = "7"
                        Else
                            CalcValueForSave = "3"
                        End If

                    Case "EDIT"

                        If CheckedValue Then
                            CalcValueForSave = "7"
                        Else
                            CalcValueForSave = "5"
                        End If

                    Case "AUTOR"

                        If CheckedValue Then
                            CalcValueForSave = "7"
                        Else
                            CalcValueForSave = "6"
                        End If

                End Select

        End Select

    End Function

    ''' <summary>
    ''' Returns True when the digit has the bit of the given mode set: ADD needs 4, 5, 6 or 7, EDIT
    ''' needs 2, 3, 6 or 7, and AUTOR needs 1, 3, 5 or 7. It reads the bits written by
    ''' CalcValueForSave; for example, "6" is True for ADD and EDIT but False for AUTOR. An unknown
    ''' mode or value gives False.
    ''' </summary>
    Public Function CheckParamForIncludeFunDoble(ByVal Mode As String, ByVal blnTunerDouble As String) As Boolean

        CheckParamForIncludeFunDoble = False

        Select Case Mode

            Case "ADD"

                If blnTunerDouble = "4" Or _
                    blnTunerDouble = "5" Or _
                    blnTunerDouble = "6" Or _
                    blnTunerDouble = "7" Then

                    CheckParamForIncludeFunDoble = True

                End If

            Case "EDIT"

                If blnTunerDouble = "2" Or _
                    blnTunerDouble = "3" Or _
                    blnTunerDouble = "6" Or _
                    blnTunerDouble = "7" Then

                    CheckParamForIncludeFunDoble = True

                End If

            Case "AUTOR"

                If blnTunerDouble = "1" Or _
                    blnTunerDouble = "3" Or _
                    blnTunerDouble = "5" Or _
                    blnTunerDouble = "7" Then

                    CheckParamForIncludeFunDoble = True

                End If

        End Select

    End Function

    ''' <summary>
    ''' Fills LstBox with unchecked items, one for each non-null GRAFA_ALL from F665_3_GRAFS_SELECT
    ''' for the period picked in the two combos. DS receives the raw rows.
    ''' </summary>
    Public Function Read_Grafs_F665(ByRef LstBox As CheckedListBox, _
                                        ByVal TypePS As String, ByRef DS As DataSet, _
                                         ByVal cmbYear As System.Windows.Forms.ComboBox, _
                                         ByVal cmbMonth As System.Windows.Forms.ComboBox) As Integer


        Dim daGrafs As SqlClient.SqlDataAdapter
        Dim Index As Integer
        Dim strMonth As String
        Dim strYear As String

        ' Builds a two-digit month from the combo position. Index 2 gives "3", which becomes "03",
        ' while index 10 gives "11". With no selection, index -1 gives "00".
        strMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & (cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        strYear = cmbYear.Text.Trim()


        Try


            ' The list is cleared before the period check, so a period that is too early leaves it
            ' empty.
            LstBox.Items.Clear()

            ' Both sides go through FormatDateForEqual before they are compared, so the first of
            ' the month is checked against the first threshold in one comparable form.
            If FormatDateForEqual("01." & strMonth & "." & strYear) >= FormatDateForEqual("01.10.2012") Then

                ' For periods on or after the later threshold, @IS_4637 = 1 is appended to the
                ' call; earlier periods call the procedure with @TYPE only.
                daGrafs = New SqlClient.SqlDataAdapter("EXECUTE F665_3_GRAFS_SELECT " & _
                    " @TYPE = @TYPE" & If(FormatDateForEqual("01." & strMonth & "." & strYear) >= FormatDateForEqual("01.03.2018"), ", @IS_4637 = 1", ""), gConString)
                daGrafs.SelectCommand.Parameters.AddWithValue("@TYPE", If(TypePS, ""))

            Else
                ' Leaves without querying. The return value has never been assigned here, so the
                ' function returns the Integer default 0 with an empty list.
                Exit Try

            End If


            DS.Clear()

            daGrafs.SelectCommand.CommandTimeout = gCommandTimeout
            daGrafs.Fill(DS)
            If DS.Tables(0).Rows.Count <= 0 Then
                ' Both a return code and an information box mark the empty result. The list stays
                ' empty because it was cleared above.
                Read_Grafs_F665 = 8
                MsgBox("Список граф отчета по форме 0409665 пуст.", MsgBoxStyle.Information, "Сообщение")
                Exit Try
            End If


            For Index = 0 To DS.Tables(0).Rows.Count - 1
                If Not Convert.IsDBNull(DS.Tables(0).Rows(Index)("GRAFA_ALL")) Then
                    ' Adds each item with its check box cleared, whatever its state was before the
                    ' list was cleared.
                    LstBox.Items.Add(DS.Tables(0).Rows(Index)("GRAFA_ALL").ToString.Trim, False)
                End If
            Next Index

            Read_Grafs_F665 = 0

        Catch expError As Exception
            Read_Grafs_F665 = 16

            MsgError("Ошибка чтения информации из таблицы" & Chr(32) & "F665_GRAFS." & vbNewLine & _
                                expError.ToString, "Сообщение об ошибке")

        Finally
            gConString.Close()

        End Try

    End Function


    ''' <summary>
    ''' Returns the trimmed NAMER of the resident with this id, read through RESIDENTS_SELECT_BY_ID
    ''' under the global bank and the user's NSET. It returns an empty string when there is no row,
    ''' when the name is DBNull, or after an error.
    ''' </summary>
    Public Function Read_ResidentsName_by_ID(ByVal RESIDENT_ID As Integer) As String

        Dim ResidentsDS As New DataSet

        ' Читаем информацию о налогоплательщике

        Try

            ' Bank and resident ids are Integers converted to text and placed in the command. Only
            ' NSET goes in as a parameter.
            Dim ResidentsDA = New SqlClient.SqlDataAdapter("EXECUTE RESIDENTS_SELECT_BY_ID  " & _
                                                                "@BANK_ID      = " & gBANK_ID.ToString & _
                                                                ",  @RESIDENT_ID  = " & RESIDENT_ID.ToString & _
                                                                ",  @NSET         = @NSET", gConString)
            ResidentsDA.SelectCommand.Parameters.AddWithValue("@NSET", If(gUserNSet, ""))

            ResidentsDA.SelectCommand.CommandTimeout = gCommandTimeout
            ResidentsDA.Fill(ResidentsDS)

            If ResidentsDS.Tables(0).Rows.Count <= 0 Then
                Read_ResidentsName_by_ID = ""
                Exit Try
            End If

            If Convert.IsDBNull(ResidentsDS.Tables(0).Rows(0)("NAMER")) Then
                Read_ResidentsName_by_ID = ""
            Else
                Read_ResidentsName_by_ID = ResidentsDS.Tables(0).Rows(0)("NAMER").ToString.Trim
            End If


        Catch expError As Exception
            Read_ResidentsName_by_ID = ""

            MsgError("Ошибка чтения информации из таблицы " & Chr(32) & "RESIDENTS." & vbNewLine & _
                                expError.ToString, "Сообщение об ошибке")

        Finally
            gConString.Close()

        End Try

    End Function

    ''' <summary>
    ''' Same lookup as Read_ResidentsName_by_ID, but it returns the trimmed TYPE_FOR_PS field
    ''' instead of the name.
    ''' </summary>
    Public Function Read_PR_Residents_by_ID(ByVal RESIDENT_ID As Integer) As String

        Dim ResidentsDS As New DataSet

        ' Читаем информацию о налогоплательщике

        Try

            ' The interpolated string places the two integer ids straight into the command text,
            ' exactly as the concatenated version does.
            Dim ResidentsDA = New SqlClient.SqlDataAdapter($"EXECUTE RESIDENTS_SELECT_BY_ID @BANK_ID = {gBANK_ID}, @RESIDENT_ID = {RESIDENT_ID}, @NSET = @NSET", gConString)
            ResidentsDA.SelectCommand.Parameters.AddWithValue("@NSET", If(gUserNSet, ""))

            ResidentsDA.SelectCommand.CommandTimeout = gCommandTimeout
            ResidentsDA.Fill(ResidentsDS)

            If ResidentsDS.Tables(0).Rows.Count <= 0 Then
                Read_PR_Residents_by_ID = ""
                Exit Try
            End If

            If Convert.IsDBNull(ResidentsDS.Tables(0).Rows(0)("TYPE_FOR_PS")) Then
                Read_PR_Residents_by_ID = ""
            Else
                Read_PR_Residents_by_ID = ResidentsDS.Tables(0).Rows(0)("TYPE_FOR_PS").ToString.Trim
            End If


        Catch expError As Exception
            Read_PR_Residents_by_ID = ""

            MsgError("Ошибка чтения информации из таблицы" & Chr(32) & "RESIDENTS." & vbNewLine & _
                                expError.ToString, "Сообщение об ошибке")

        Finally
            gConString.Close()

        End Try

    End Function

    ''' <summary>
    ''' Returns the trimmed N_PS of one PS record of a resident, or an empty string when there is no
    ''' row, the field is DBNull, or an error occurred.
    ''' </summary>
    Public Function Read_PS_by_ID(ByVal RESIDENT_ID As Integer, ByVal PS_ID As Integer) As String

        Dim PSDS As New DataSet

        ' Читаем информацию о номере ПС

        Try

            Dim PSDA = New SqlClient.SqlDataAdapter("EXECUTE PS_SELECT_BY_ID  " & _
                                                                "@BANK_ID     = " & gBANK_ID.ToString & _
                                                                ", @RESIDENT_ID = " & RESIDENT_ID.ToString & _
                                                                ", @PS_ID       = " & PS_ID.ToString, gConString)


            PSDA.SelectCommand.CommandTimeout = gCommandTimeout
            PSDA.Fill(PSDS)

            If PSDS.Tables(0).Rows.Count <= 0 Then
                Read_PS_by_ID = ""
                ' Exit Function inside Try still runs the Finally block, so the connection is
                ' closed on this path too.
                Exit Function
            End If

            If Convert.IsDBNull(PSDS.Tables(0).Rows(0)("N_PS")) Then
                Read_PS_by_ID = ""
            Else
                Read_PS_by_ID = PSDS.Tables(0).Rows(0)("N_PS").ToString.Trim
            End If

        Catch expError As Exception
            Read_PS_by_ID = ""

            MsgError("Ошибка чтения информации из таблицы" & Chr(32) & "PS." & vbNewLine & _
                                expError.ToString, "Сообщение об ошибке")

        Finally
            gConString.Close()

        End Try

    End Function


    ''' <summary>
    ''' No return type is declared, so the function returns Object. REKV names the column to read
    ''' from the first OPLATA_SEL_BY_ID row, and the caller chooses it.
    ''' </summary>
    Public Function Read_OPLATA_REKV_by_ID(ByVal RESIDENT_ID As Integer, ByVal OPL_ID As Integer, _
                       ByVal REKV As String)

        Dim OPLATADS As New DataSet

        ' Pre-set so that an empty result or a DBNull field yields an empty string without further
        ' assignment.
        Read_OPLATA_REKV_by_ID = ""

        Try

            Dim OPLATADA = New SqlClient.SqlDataAdapter("EXECUTE OPLATA_SEL_BY_ID  " & _
                                                                "@BANK_ID     = " & gBANK_ID.ToString & _
                                                                ", @RESIDENT_ID = " & RESIDENT_ID.ToString & _
                                                                ", @OPL_ID      = " & OPL_ID.ToString, gConString)


            OPLATADA.SelectCommand.CommandTimeout = gCommandTimeout
            OPLATADA.Fill(OPLATADS)

            If OPLATADS.Tables(0).Rows.Count <= 0 Then
                Exit Try
            End If

            ' A column name that is not in the result throws here. The Catch block then reports it
            ' and returns an empty string.
            If Not Convert.IsDBNull(OPLATADS.Tables(0).Rows(0)(REKV)) Then
                ' The field is returned as stored, without conversion to String or trimming,
                ' unlike the other lookups in this module.
                Read_OPLATA_REKV_by_ID = OPLATADS.Tables(0).Rows(0)(REKV)
            End If

        Catch expError As Exception
            Read_OPLATA_REKV_by_ID = ""

            MsgError("Ошибка чтения информации из таблицы" & Chr(32) & "OPLATA." & vbNewLine & _
                                expError.ToString, "Сообщение об ошибке")

        Finally
            gConString.Close()

        End Try

    End Function

End Module
