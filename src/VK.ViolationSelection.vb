' Maps a pair of text keys, a normative document number and a paragraph reference, to one Boolean
' flag property read from a form object the caller passes in. The document number picks an outer
' branch, the paragraph reference picks an inner branch, and each recognised pair returns the
' matching FLAG_ property. Adding a paragraph therefore means adding a Case here and a property of
' the same name on the form. Unrecognised keys yield False and show a blocking informational
' message box aimed at developers. The form is typed as Object, so each flag is found by late
' binding at run time.
Imports System.Data.OleDb
Imports ELSANOR.DataModule
Imports Microsoft.VisualBasic.ApplicationServices
Imports ClosedXML.Excel
Imports BCCAS
Imports BCCAS.Data
Imports System.Data.SqlClient

Partial Module VK
    ''' <summary>
    ''' Для исключения выбора пунктов в разных актах при включении флага
    ''' </summary>
    Public Function IsSelectViolation(ByVal N_ACCEPT_AKT As String, ByVal N_PUNKT As String, ByVal Form As Object) As Boolean
        ' Both keys are trimmed and upper-cased before comparison, so " 181-и " matches "181-И". A
        ' Nothing argument throws a NullReferenceException at Trim instead of returning False.
        ' ToUpper uses the current culture.
        Select Case N_ACCEPT_AKT.Trim.ToUpper
            Case "2433"
                Select Case N_PUNKT.Trim.ToUpper
                    ' Labels in this block and the 1681 block are written in lower case and
                    ' upper-cased at run time, so they compare on equal terms with the normalised
                    ' input. Each doubled quote stands for one quote character in the string.
                    Case "подпункт ""в"" пункта 3".ToUpper
                        ' FLAG_2433_3_V is resolved by name at run time, and if the object lacks
                        ' that member a MissingMemberException leaves the function. IIf converts
                        ' the value to Boolean for its condition and returns an Object that Return
                        ' converts back to Boolean.
                        Return IIf(Form.FLAG_2433_3_V, True, False)
                    Case "подпункт ""а"" пункта 4".ToUpper
                        Return IIf(Form.FLAG_2433_4_A, True, False)
                    Case Else
                        ' Assigning to the function name instead of using Return lets the message
                        ' box run afterwards. Control then falls out of both Select blocks, and
                        ' the function returns this False.
                        IsSelectViolation = False
                        ' The message begins with the trimmed paragraph in its original case,
                        ' since these labels already start with the word for subparagraph. The 79,
                        ' 181-И and 138-И blocks prepend "Пункт " instead.
                        MsgBox(N_PUNKT.Trim & " не указан в процедуре IsSelectViolation (сообщение для программистов).", vbInformation, "Сообщение для программистов")
                End Select
            ' Only one paragraph is recognised for this document, so any other reference goes to
            ' Case Else and returns False.
            Case "1681"
                Select Case N_PUNKT.Trim.ToUpper
                    Case "подпункт ""б"" пункта 1".ToUpper
                        Return IIf(Form.FLAG_1681_1_B, True, False)
                    Case Else
                        IsSelectViolation = False
                        MsgBox(N_PUNKT.Trim & " не указан в процедуре IsSelectViolation (сообщение для программистов).", vbInformation, "Сообщение для программистов")
                End Select
            Case "79"
                Select Case N_PUNKT.Trim.ToUpper
                    ' From here on, labels are written directly in upper case. A label must be
                    ' typed that way to match the normalised input, and a lower-case letter in a
                    ' new label would make its Case unreachable.
                    Case "ПУНКТ 1"
                        Return IIf(Form.FLAG_79_1, True, False)
                    Case "ПУНКТ 2"
                        Return IIf(Form.FLAG_79_2, True, False)
                    Case Else
                        IsSelectViolation = False
                        MsgBox("Пункт " & N_PUNKT.Trim & " не указан в процедуре IsSelectViolation (сообщение для программистов).", vbInformation, "Сообщение для программистов")
                End Select
            ' The suffix is part of the key, so "181" without "-И" falls to the outer Case Else.
            Case "181-И"
                Select Case N_PUNKT.Trim.ToUpper
                    Case "ПУНКТ 2.1"
                        Return IIf(Form.FLAG_181_2_1, True, False)
                    ' Matching is whole-string, so "пункт 2.2" does not hit "ПУНКТ 2.20" and
                    ' spaces inside the reference must match exactly. For example, " 181-и " and
                    ' "пункт 2.20 " normalise to "181-И" and "ПУНКТ 2.20", which selects this Case
                    ' and returns the form's FLAG_181_2_20.
                    Case "ПУНКТ 2.20"
                        Return IIf(Form.FLAG_181_2_20, True, False)
                    Case "ПУНКТ 2.22"
                        Return IIf(Form.FLAG_181_2_22, True, False)
                    Case "ПУНКТ 2.23"
                        Return IIf(Form.FLAG_181_2_23, True, False)
                    Case "ПУНКТ 2.24"
                        Return IIf(Form.FLAG_181_2_24, True, False)
                    ' Subparagraph labels include the parent paragraph, as in "ПОДПУНКТ 5.7.1
                    ' ПУНКТА 5.7", so a bare "ПУНКТ 5.7.1" matches none of them.
                    Case "ПОДПУНКТ 5.7.1 ПУНКТА 5.7"
                        Return IIf(Form.FLAG_181_5_7_1, True, False)
                    Case "ПОДПУНКТ 5.7.2 ПУНКТА 5.7"
                        Return IIf(Form.FLAG_181_5_7_2, True, False)
                    Case "ПОДПУНКТ 5.7.3 ПУНКТА 5.7"
                        Return IIf(Form.FLAG_181_5_7_3, True, False)
                    Case "ПУНКТ 10.4"
                        Return IIf(Form.FLAG_181_10_4, True, False)
                    Case "ПУНКТ 10.5"
                        Return IIf(Form.FLAG_181_10_5, True, False)
                    Case "ПУНКТ 10.11"
                        Return IIf(Form.FLAG_181_10_11, True, False)
                    Case "ПУНКТ 10.13"
                        Return IIf(Form.FLAG_181_10_13, True, False)
                    Case "ПУНКТ 14.2"
                        Return IIf(Form.FLAG_181_14_2, True, False)
                    ' Labels are distinct within each block, so Case order does not affect
                    ' results, and these 8.2 subparagraphs are reached even though they are listed
                    ' after 14.2.
                    Case "ПОДПУНКТ 8.2.1 ПУНКТА 8.2"
                        Return IIf(Form.FLAG_181_8_2_1, True, False)
                    Case "ПОДПУНКТ 8.2.2 ПУНКТА 8.2"
                        Return IIf(Form.FLAG_181_8_2_2, True, False)
                    Case "ПУНКТ 8.7"
                        Return IIf(Form.FLAG_181_8_7, True, False)
                    Case "ПУНКТ 8.8"
                        Return IIf(Form.FLAG_181_8_8, True, False)
                    Case "ПОДПУНКТ 5.7.5 ПУНКТА 5.7"
                        Return IIf(Form.FLAG_181_5_7_5, True, False)
                    Case "ПОДПУНКТ 5.7.6 ПУНКТА 5.7"
                        Return IIf(Form.FLAG_181_5_7_6, True, False)
                    Case "ПОДПУНКТ 5.7.7 ПУНКТА 5.7"
                        Return IIf(Form.FLAG_181_5_7_7, True, False)
                    Case "ПОДПУНКТ 5.7.8 ПУНКТА 5.7"
                        Return IIf(Form.FLAG_181_5_7_8, True, False)
                    Case "ПУНКТ 5.10"
                        Return IIf(Form.FLAG_181_5_10, True, False)
                    Case "ПУНКТ 7.4"
                        Return IIf(Form.FLAG_181_7_4, True, False)
                    Case "ПУНКТ 7.8"
                        Return IIf(Form.FLAG_181_7_8, True, False)
                    Case "ПУНКТ 7.9"
                        Return IIf(Form.FLAG_181_7_9, True, False)
                    ' A reference to a paragraph plus an indent maps to a flag name with the
                    ' indent number appended, FLAG_181_10_2_5 for paragraph 10.2 indent 5.
                    Case "ПУНКТ 10.2 АБЗАЦ 5"
                        Return IIf(Form.FLAG_181_10_2_5, True, False)
                    Case "ПУНКТ 12.1"
                        Return IIf(Form.FLAG_181_12_1, True, False)
                    Case Else
                        IsSelectViolation = False
                        MsgBox("Пункт " & N_PUNKT.Trim & " не указан в процедуре IsSelectViolation (сообщение для программистов).", vbInformation, "Сообщение для программистов")
                End Select
            Case "138-И"
                Select Case N_PUNKT.Trim.ToUpper
                    Case "ПУНКТ 2.3"
                        Return IIf(Form.FLAG_138_2_3, True, False)
                    Case "ПУНКТ 2.5"
                        Return IIf(Form.FLAG_138_2_5, True, False)
                    Case "ПУНКТ 2.6"
                        Return IIf(Form.FLAG_138_2_6, True, False)
                    Case "ПУНКТ 2.9"
                        Return IIf(Form.FLAG_138_2_9, True, False)
                    Case "ПУНКТ 3.8"
                        Return IIf(Form.FLAG_138_3_8, True, False)
                    Case "ПУНКТ 3.10"
                        Return IIf(Form.FLAG_138_3_10, True, False)
                    Case "ПУНКТ 3.11"
                        Return IIf(Form.FLAG_138_3_11, True, False)
                    Case "ПУНКТ 3.15"
                        Return IIf(Form.FLAG_138_3_15, True, False)
                    Case "ПУНКТ 6.5.1"
                        Return IIf(Form.FLAG_138_6_5_1, True, False)
                    Case "ПУНКТ 6.5.2"
                        Return IIf(Form.FLAG_138_6_5_2, True, False)
                    Case "ПУНКТ 6.5.3"
                        Return IIf(Form.FLAG_138_6_5_3, True, False)
                    Case "ПУНКТ 6.5.4"
                        Return IIf(Form.FLAG_138_6_5_4, True, False)
                    Case "ПУНКТ 6.5.5"
                        Return IIf(Form.FLAG_138_6_5_5, True, False)
                    Case "ПУНКТ 6.5.6"
                        Return IIf(Form.FLAG_138_6_5_6, True, False)
                    Case "ПУНКТ 6.5.7"
                        Return IIf(Form.FLAG_138_6_5_7, True, False)
                    Case "ПУНКТ 6.12 АБЗАЦ 1"
                        Return IIf(Form.FLAG_138_6_12_1, True, False)
                    Case "ПУНКТ 6.12 АБЗАЦ 4"
                        Return IIf(Form.FLAG_138_6_12_4, True, False)
                    Case "ПУНКТ 8.4"
                        Return IIf(Form.FLAG_138_8_4, True, False)
                    ' "ПУНКТ 8.8" also appears under 181-И, and the outer branch keeps the two
                    ' apart, so the same reference reads FLAG_138_8_8 here and FLAG_181_8_8 there.
                    Case "ПУНКТ 8.8"
                        Return IIf(Form.FLAG_138_8_8, True, False)
                    Case "ПУНКТ 9.1.2"
                        Return IIf(Form.FLAG_138_9_1_2, True, False)
                    Case "ПУНКТ 9.2.1"
                        Return IIf(Form.FLAG_138_9_2_1, True, False)
                    Case "ПУНКТ 9.2.2"
                        Return IIf(Form.FLAG_138_9_2_2, True, False)
                    Case "ПУНКТ 9.7"
                        Return IIf(Form.FLAG_138_9_7, True, False)
                    Case "ПУНКТ 9.8"
                        Return IIf(Form.FLAG_138_9_8, True, False)
                    Case "ПУНКТ 11.10"
                        Return IIf(Form.FLAG_138_11_10, True, False)
                    Case "ПУНКТ 12.5"
                        Return IIf(Form.FLAG_138_12_5, True, False)
                    Case "ПУНКТ 12.6"
                        Return IIf(Form.FLAG_138_12_6, True, False)
                    Case "ПУНКТ 14.2"
                        Return IIf(Form.FLAG_138_14_2, True, False)
                    Case "ПУНКТ 16.3"
                        Return IIf(Form.FLAG_138_16_3, True, False)
                    Case Else
                        IsSelectViolation = False
                        MsgBox("Пункт " & N_PUNKT.Trim & " не указан в процедуре IsSelectViolation (сообщение для программистов).", vbInformation, "Сообщение для программистов")
                End Select
            ' An unknown document number returns False without examining the paragraph reference,
            ' and the message names the document rather than the paragraph.
            Case Else
                IsSelectViolation = False
                MsgBox("Номер нормативного документа " & N_ACCEPT_AKT.Trim & " не указан в процедуре IsSelectViolation (сообщение для программистов).", vbInformation, "Сообщение для программистов")
        End Select
    End Function
End Module
