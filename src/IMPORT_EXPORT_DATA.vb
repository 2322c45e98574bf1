' Validates one imported record before it is added to the database and prepares each of its values
' for SQL. The record arrives as an array of field descriptors. FormatnoLogicControlBeforeADD
' checks each descriptor for a required value, its length and its type, and writes problems to the
' StreamWriter. For each valid value it fills ValueForSQL with literal SQL text and
' ValueForSQL_CMD with a command-parameter value. Only when every check passes does it reload the
' tuner data and pass the record to LogicControlOnServer, whose result becomes its own.
Imports System.IO
Imports System.IO.Compression
Imports ClosedXML.Excel
Imports CrystalDecisions.Shared
Imports ELSANOR.ELSANOR_EXCEPTION
Imports ELSANOR.ELSANOR_GLOBAL.Logger
Imports System.Web.HttpUtility
Imports System.Xml
Imports System.Reflection

Partial Module IMPORT_EXPORT_DATA

    ''' <summary>
    ''' Integer settings that start at 1; the function below never reads them.
    ''' </summary>
    Dim XMLLoadTunerDefInPart As Integer = 1
    Dim XMLLoadTunerDefInPartBank As Integer = 1

    Dim XMLLoadTunerDefOplata As Integer = 1
    Dim XMLLoadTunerDefSchet As Integer = 1
    Dim XMLLoadTunerDefResidents As Integer = 1


    ''' <summary>
    ''' Integer flags that start at 0; the function below never reads them either.
    ''' </summary>
    Dim DELETE_BEFORE_LOAD_SPR_CONFIRM As Integer = 0
    Dim DELETE_BEFORE_LOAD_SPR_VAL_OPR As Integer = 0
    Dim DELETE_BEFORE_LOAD_SPR_RUB As Integer = 0

    ''' <summary>
    ''' Filled once, when the module is first used, with the current date as day, month and
    ''' four-digit year separated by dots. They are not refreshed on later calls.
    ''' </summary>
    Public sD_OFORM_PEREOFORM_PS As String = Format(Date.Now, "dd.MM.yyyy")
    Public sD_PRED_BANK_PS As String = Format(Date.Now, "dd.MM.yyyy")

    ''' <summary>
    ''' Date strings kept as text that start empty.
    ''' </summary>
    Public sD_OFORM_PEREOFORM_FROM_XML As String = ""
    Public sD_PRED_OFORM_PEREOFORM_FROM_XML As String = ""

    Public sD_PRED_BANK_SPR_CONFIRM As String = ""
    Public sD_ACCEPT_SPR_CONFIRM As String = ""

    Public sD_ACCEPT_SPR_VAL_OPR As String = ""
    Public sD_PRED_BANK_SPR_VAL_OPR As String = ""

    Public sD_PRED_BANK_SPR_RUB As String = ""

    ''' <summary>
    ''' Returns 0 when the record passes, 2 on any local failure, or otherwise whatever
    ''' LogicControlOnServer returns. Arrays are reference types, so the ValueForSQL and
    ''' ValueForSQL_CMD values written into arLoad_Document(i) are visible to the caller even though
    ''' the array is passed ByVal.
    ''' </summary>
    Function FormatnoLogicControlBeforeADD(ByVal arLoad_Document() As strLoad_Document, ByVal NPP_ITEM As String,
                                           ByVal sw As StreamWriter, ByVal OnlyCheck As Boolean, ByVal sNameTable As String,
                                           ByVal TypeLoad As String) As Integer

        ' The return value doubles as an error flag: while it is still 0, the next failing check
        ' first writes the record heading line.
        FormatnoLogicControlBeforeADD = 0

        Dim i As Integer
        Dim sObject As String = ""
        Dim sFieldTag As String = ""
        Dim iFieldTag As Integer = 0 '0-тэг 1-поле

        Dim bCheck As Boolean = True

        ' An unknown table stops the function with 2 before any field is examined, and a message
        ' box is shown.
        Select Case sNameTable
            Case "OPLATA"
                sObject = "Платёж"
            Case "RESIDENTS"
                sObject = "Клиент Банка"
            Case "PS"
                sObject = "УК"
            Case "SPR_CONFIRM"
                sObject = "Справка о подтверждающих документах (подтверждающий документ)"
            Case "SPR_VAL_OPR"
                sObject = "Справка о валютных операциях (валютная операция)"
            Case "SPR_RUB"
                sObject = "Справка о поступлении валюты РФ (поступление валюты)"
            Case Else
                MsgBox("Нет обработки для таблицы " & sNameTable & " в функции FormatnoLogicControlBeforeADD", MsgBoxStyle.Information, "Сообщение для программистов")
                FormatnoLogicControlBeforeADD = 2
                Exit Function
        End Select

        ' TypeLoad is trimmed and upper-cased, so " xml " and "XML" both match. Word loads name a
        ' failing field by its column description, and XML loads name it by its tag.
        Select Case TypeLoad.Trim.ToUpper
            Case "word".ToUpper
                sFieldTag = "поле"
                iFieldTag = 1
            Case "xml".ToUpper
                sFieldTag = "тэге"
                iFieldTag = 0
            Case Else
                MsgBox("Нет обработки для типа загрузки " & TypeLoad.Trim & " в функции FormatnoLogicControlBeforeADD", MsgBoxStyle.Information, "Сообщение для программистов")
                FormatnoLogicControlBeforeADD = 2
                Exit Function
        End Select

        ' Every descriptor is visited even after an error, so all problems in the record are
        ' written out, not just the first.
        For i = 0 To arLoad_Document.Length - 1

            '!!! проверка на обязательность заполнения 
            If CDbl(arLoad_Document(i).ISNull) = 0 And arLoad_Document(i).Value.Trim.Length = 0 And
                arLoad_Document(i).NameTable = sNameTable Then
                ' This check applies only when ISNull converts to 0 and the descriptor belongs to
                ' sNameTable. A value of spaces only counts as empty, because it is trimmed first.
                WriteRow(sw, sObject & " порядковый № " & NPP_ITEM & " (проверка наличия обязательных полей):")
                WriteTab(sw)
                ' IIf evaluates both of its branches, so GetDescField is called here even for XML
                ' loads, where its result is thrown away.
                WriteRow(sw, "Отсутствует значение в обязательном для заполнения " & sFieldTag & " " &
                               IIf(iFieldTag = 0, arLoad_Document(i).NameField,
                                                  GetDescField(arLoad_Document(i).NameColumn, arLoad_Document(i).NameTable)))
                FormatnoLogicControlBeforeADD = 2
            End If

            ' Only char and varchar values are measured, using the trimmed length. For example,
            ' Length 10 with an 11-character value fails this check.
            If (arLoad_Document(i).Type = "char" Or arLoad_Document(i).Type = "varchar") And
                arLoad_Document(i).Value.Trim.Length > arLoad_Document(i).Length Then
                ' The heading is skipped if an earlier check has already written it for this
                ' record.
                If FormatnoLogicControlBeforeADD = 0 Then
                    WriteRow(sw, sObject & " порядковый № " & NPP_ITEM & " (проверка соответствия размерности данных в источнике информации и размерности колонки в базе данных):")
                End If
                WriteTab(sw)
                WriteRow(sw, "Размерность значения " & Chr(34) & arLoad_Document(i).Value & Chr(34) & " в " & sFieldTag & " " & IIf(iFieldTag = 0, arLoad_Document(i).NameField, GetDescField(arLoad_Document(i).NameColumn, arLoad_Document(i).NameTable)) & " (" & arLoad_Document(i).Value.Trim.Length.ToString & ") " & " превышает максимально допустимое значение в БД " & "(" & arLoad_Document(i).Length.ToString & ")")
                FormatnoLogicControlBeforeADD = 2

            End If

            ' Each passing type gets two outputs. An empty value becomes the text "NULL" for
            ' ValueForSQL and DBNull.Value for ValueForSQL_CMD.
            Select Case arLoad_Document(i).Type
                Case "int"

                    If CheckInt(arLoad_Document(i).Value) = False Then
                        If FormatnoLogicControlBeforeADD = 0 Then
                            WriteRow(sw, sObject & " порядковый № " & NPP_ITEM & " (проверка соответствия типа данных в источнике информации и типа колонки в базе данных):")
                        End If
                        WriteTab(sw)
                        WriteRow(sw, "Тип значения " & Chr(34) & arLoad_Document(i).Value & Chr(34) & " в " & sFieldTag & " " & IIf(iFieldTag = 0, arLoad_Document(i).NameField, GetDescField(arLoad_Document(i).NameColumn, arLoad_Document(i).NameTable)) & " " & " не соответствует целому числу")
                        FormatnoLogicControlBeforeADD = 2
                    Else
                        ' After CheckInt accepts the value, the trimmed text is used as the
                        ' literal and CInt gives the parameter value.
                        arLoad_Document(i).ValueForSQL = IIf(arLoad_Document(i).Value.Trim.Length = 0, "NULL", arLoad_Document(i).Value.Trim)
                        If arLoad_Document(i).Value.Trim.Length = 0 Then
                            arLoad_Document(i).ValueForSQL_CMD = DBNull.Value
                        Else
                            arLoad_Document(i).ValueForSQL_CMD = CInt(arLoad_Document(i).Value)
                        End If
                    End If
                Case "smalldatetime", "datetime", "date"

                    ' XML dates are expected as year-month-day, and Word dates as day.month.year.
                    ' Only the XML checker receives the column type, which it can use for range
                    ' limits.
                    If iFieldTag = 0 Then
                        bCheck = CheckDatYYYYMMDD(arLoad_Document(i).Value, arLoad_Document(i).Type)
                    Else
                        bCheck = CheckDatDDMMYYYY(arLoad_Document(i).Value)
                    End If
                    If bCheck = False Then
                        If FormatnoLogicControlBeforeADD = 0 Then
                            WriteRow(sw, sObject & " порядковый № " & NPP_ITEM & " (проверка соответствия типа данных в источнике информации и типа колонки в базе данных):")
                        End If
                        WriteTab(sw)
                        WriteRow(sw, "Значение " & Chr(34) & arLoad_Document(i).Value & Chr(34) & " в " & sFieldTag & " " & IIf(iFieldTag = 0, arLoad_Document(i).NameField, GetDescField(arLoad_Document(i).NameColumn, arLoad_Document(i).NameTable)) & " " & " не соответствует дате в формате " & IIf(iFieldTag = 0, "ГГГГ-ММ-ДД", "ДД.ММ.ГГГГ"))
                        WriteTab(sw)
                        ' The message mentions the smalldatetime range only for that type; other
                        ' date types get the upper-limit wording.
                        WriteRow(sw, "или дата " & IIf(arLoad_Document(i).Type = "smalldatetime", "ранее 01.01.1900 или позже 05.06.2079", " позже 31.12.9999"))
                        FormatnoLogicControlBeforeADD = 2
                    Else
                        If iFieldTag = 0 Then
                            ' XML dates are turned into SQL text by FormatDateForSQL6 and into a
                            ' date by Convert_YYYY_MM_DD_To_Date. Word dates use the dotted-format
                            ' converters below.
                            arLoad_Document(i).ValueForSQL = IIf(arLoad_Document(i).Value.Trim.Length = 0, "NULL", FormatDateForSQL6(arLoad_Document(i).Value.Trim))
                            If arLoad_Document(i).Value.Trim.Length = 0 Then
                                arLoad_Document(i).ValueForSQL_CMD = DBNull.Value
                            Else
                                arLoad_Document(i).ValueForSQL_CMD = Convert_YYYY_MM_DD_To_Date(arLoad_Document(i).Value.Trim)
                            End If
                        Else
                            arLoad_Document(i).ValueForSQL = IIf(arLoad_Document(i).Value.Trim.Length = 0, "NULL", FormatDateForSQL(arLoad_Document(i).Value.Trim))
                            If arLoad_Document(i).Value.Trim.Length = 0 Then
                                arLoad_Document(i).ValueForSQL_CMD = DBNull.Value
                            Else
                                arLoad_Document(i).ValueForSQL_CMD = Convert_DDdotMMdotYYYY_To_Date(arLoad_Document(i).Value.Trim)
                            End If
                        End If
                    End If
                ' All three numeric types share CheckSum, so they share one validation and one
                ' conversion path.
                Case "float", "decimal", "numeric"

                    bCheck = CheckSum(arLoad_Document(i).Value)
                    If bCheck = False Then
                        If FormatnoLogicControlBeforeADD = 0 Then
                            WriteRow(sw, sObject & " порядковый № " & NPP_ITEM & " (проверка соответствия типа данных в источнике информации и типа колонки в базе данных):")
                        End If
                        WriteTab(sw)
                        WriteRow(sw, "Тип значения " & Chr(34) & arLoad_Document(i).Value & Chr(34) & " в " & sFieldTag & " " & IIf(iFieldTag = 0, arLoad_Document(i).NameField, GetDescField(arLoad_Document(i).NameColumn, arLoad_Document(i).NameTable)) & " " & " не соответствует сумме в формате 99999999999999.99")
                        FormatnoLogicControlBeforeADD = 2
                    Else
                        arLoad_Document(i).ValueForSQL = IIf(arLoad_Document(i).Value.Trim.Length = 0, "NULL", FormatSumForSQL(arLoad_Document(i).Value.Trim))
                        If arLoad_Document(i).Value.Trim.Length = 0 Then
                            arLoad_Document(i).ValueForSQL_CMD = DBNull.Value
                        Else
                            ' The parameter value is the same formatted text that FormatSumForSQL
                            ' produced for the literal, not a numeric type.
                            arLoad_Document(i).ValueForSQL_CMD = FormatSumForSQL(arLoad_Document(i).Value.Trim)
                        End If
                    End If

                ' Varchar has no type check beyond the length test above. Apostrophes go through
                ' FormatApostropheForSQL, and the result is wrapped in single quotes for the
                ' literal.
                Case "varchar"
                    arLoad_Document(i).ValueForSQL = IIf(arLoad_Document(i).Value.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(arLoad_Document(i).Value.Trim) & "'")
                    arLoad_Document(i).ValueForSQL_CMD = IIf(arLoad_Document(i).Value.Trim.Length = 0, DBNull.Value, arLoad_Document(i).Value.Trim)
                Case "char"

                    ' CheckChar compares the value against the column length. Its message reports
                    ' the expected length in quotes.
                    bCheck = CheckChar(arLoad_Document(i).Value, arLoad_Document(i).Length)
                    If bCheck = False Then
                        If FormatnoLogicControlBeforeADD = 0 Then
                            WriteRow(sw, sObject & " порядковый № " & NPP_ITEM & " (проверка соответствия длины поля данных в источнике информации и длины колонки в базе данных):")
                        End If
                        WriteTab(sw)
                        WriteRow(sw, "Длина значения " & Chr(34) & arLoad_Document(i).Value & Chr(34) & " в " & sFieldTag & " " & IIf(iFieldTag = 0, arLoad_Document(i).NameField, GetDescField(arLoad_Document(i).NameColumn, arLoad_Document(i).NameTable)) & " " & " не соответствует длине колонки в БД " & Chr(34) & arLoad_Document(i).Length.ToString & Chr(34))
                        FormatnoLogicControlBeforeADD = 2
                    Else
                        arLoad_Document(i).ValueForSQL = IIf(arLoad_Document(i).Value.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(arLoad_Document(i).Value.Trim) & "'")
                        arLoad_Document(i).ValueForSQL_CMD = IIf(arLoad_Document(i).Value.Trim.Length = 0, DBNull.Value, arLoad_Document(i).Value.Trim)
                    End If

                ' An unhandled type marks the record as failed and shows a message box, once for
                ' each such descriptor.
                Case Else
                    FormatnoLogicControlBeforeADD = 2
                    MsgBox("Нет обработки для типа " & arLoad_Document(i).Type & " в процедуре FormatnoLogicControlBeforeADD", MsgBoxStyle.Information, "Сообщение для программистов")
            End Select
        Next

        ' Server-side checks run only when every local check passed. ReadTunerData is called again
        ' for each such record, just before them.
        If FormatnoLogicControlBeforeADD = 0 Then
            ReadTunerData()
            ' sObject and iFieldTag are passed on, so the server checks can word their messages
            ' the same way as the local ones.
            FormatnoLogicControlBeforeADD = LogicControlOnServer(arLoad_Document, NPP_ITEM, sw, OnlyCheck, sObject, iFieldTag)
        End If

    End Function


End Module
