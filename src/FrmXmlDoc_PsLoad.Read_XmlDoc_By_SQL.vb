' Sends an XML document to a SQL Server stored procedure picked by report type, together with the
' current bank id, file name and file size. It then reads back the new record id or an error text.
' The report type string maps to one of four procedures, and an unknown type fails before any
' database call. Each failure is either shown in a message box or returned through msgError,
' depending on showError.
Imports System.Data.SqlClient
Imports System.Xml.Linq

Imports BCCAS
Imports BCCAS.Data.XSD
Imports ClosedXML.Excel

Partial Public Class FrmXmlDoc_PsLoad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when both the execution status and the procedure's return value are zero;
    ''' XML_VBK_ID is assigned only on that path.
    ''' </summary>
    Private Function Read_XmlDoc_By_SQL( _
        ByRef xVBK As XDocument, _
        ByVal RepType As String, _
        ByVal fileName As String, _
        ByVal fileSize As Integer, _
        Optional ByRef XML_VBK_ID As Integer = 0, _
        Optional ByVal showError As Boolean = True, _
        Optional ByRef msgError As String = "") As Boolean

        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("", CommandType.StoredProcedure)

        ' Several types share a procedure: for example "vbk_kr5" and "vbk_kr6" both go to the
        ' CREDIT_181 procedure, while "vbk_kr3" goes to CREDIT_138.
        Select Case RepType
            Case "vbk_ei7", "vbk_ei6", "vbk_ei5", "vbk_ei4"
                cmd.CommandText = "dbo.XML_VBK_LOAD_VBK_CONTRACT_181_R4_R3_R2_R1_EI"
            Case "vbk_kr6", "vbk_kr5", "vbk_kr4"
                cmd.CommandText = "dbo.XML_VBK_LOAD_VBK_CREDIT_181_R4_R3_R1_KR"
            Case "vbk_ei3"
                cmd.CommandText = "dbo.XML_VBK_LOAD_VBK_CONTRACT_138_R3_R2_R1_EI"
            Case "vbk_kr3"
                cmd.CommandText = "dbo.XML_VBK_LOAD_VBK_CREDIT_138_R3_R2_R1_KR"
            Case Else
                ' This message box is shown only when showError is True; otherwise msgError is
                ' filled.
                If showError Then
                    Message.Error(String.Format("Неизвестное значение типа ВБК «{0}» (элемент <RepType>).", RepType), Me.Text)
                Else
                    msgError = String.Format("Неизвестное значение типа ВБК «{0}» (элемент <RepType>).", RepType)
                End If
                Return False
        End Select

        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        ' The whole document is sent as a single string parameter built with ToString.
        cmd.Parameters.AddWithValue("@XML_VBK", xVBK.ToString)
        cmd.Parameters.AddWithValue("@FILENAME", fileName)
        cmd.Parameters.AddWithValue("@FILESIZE", fileSize)
        cmd.Parameters.Add("@XML_VBK_ID", SqlDbType.Int).Direction = ParameterDirection.Output
        ' Output parameters are read after execution; @ERROR_MSG holds at most 4000 characters.
        cmd.Parameters.Add("@ERROR_MSG", SqlDbType.NVarChar, 4000).Direction = ParameterDirection.Output

        Cursor.Current = Cursors.WaitCursor
        Dim secinfo As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        Cursor.Current = Cursors.Default

        ' Status is checked first, and a nonzero value is reported using secinfo.Error.
        If Not secinfo.Status = 0 Then
            If showError Then
                Message.Error("Не удалось выполнить предварительную загрузку ВБК.",
                    CType(secinfo.Error, Exception), Me.Text)
            Else
                msgError = "Не удалось выполнить предварительную загрузку ВБК. " + secinfo.Error.Message
            End If
            Return False
        End If
        ' A nonzero procedure return value is reported as an XSD schema mismatch, with the detail
        ' taken from @ERROR_MSG.
        If Not secinfo.ReturnValue = 0 Then
            If showError Then
                Message.Error("Не удалось выполнить предварительную загрузку ВБК. Файл не соответствует XSD-схеме.",
                              cmd.Parameters("@ERROR_MSG").Value.ToString, Me.Text)
            Else
                msgError = "Не удалось выполнить предварительную загрузку ВБК. Файл не соответствует XSD-схеме. " _
                    + cmd.Parameters("@ERROR_MSG").Value.ToString
            End If
            Return False
        End If
        XML_VBK_ID = CInt(cmd.Parameters("@XML_VBK_ID").Value)
        Return True

    End Function

End Class
