' Handles support logic and events for a form that loads XML documents. A stored-procedure lookup
' reports whether a file of a given name and size is already recorded for the current bank. On
' load, date boxes get today's date and a default combo choice. Moving through the grid refreshes
' a position and contract line. Closing sets the IsClosing flag.
Imports System.Xml.Schema
Imports ClosedXML.Excel
Imports System.Web

Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Server.SQL

Partial Public Class FrmXmlDoc_PsLoad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 0 when the file is not recorded, 1 when it is recorded but DATE_MOVE_TO_BCC is still
    ''' null, and 2 when that date is set.
    ''' </summary>
    Private Function AlreadyLoadInDB(ByVal fileName As String, ByVal fileSize As Integer) As Integer

        Dim ls_sql As SqlClient.SqlCommand _
            = Current.Sql.NewSqlCommand("dbo.XML_VBK_CHECK_EXISTS", CommandType.StoredProcedure)

        ls_sql.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        ls_sql.Parameters.AddWithValue("@FILE_NAME", fileName)
        ls_sql.Parameters.AddWithValue("@FILE_SIZE", fileSize)

        Dim ls_info As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(ls_sql)
        ' A failed query returns 0, the same as "not found", so callers cannot tell an error from
        ' a new file.
        If ls_info.Status <> Security.ExecuteCommandStatus.OK Then
            Return 0
        ElseIf ls_info.DT.Rows.Count <= 0 Then
            Return 0
        ElseIf IsDBNull(ls_info.DT.Rows(0).Item("DATE_MOVE_TO_BCC")) Then
            ' Т.е. загружен (или загружается) то разрешаем перезалить, лишь отменив информацию предыдущего
            Return 1
        Else
            '/ уже передан, запрещаем
            Return 2
        End If

    End Function

    Private Sub FrmXmlDoc_PsLoad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shrinks the tab headers to one pixel high.
        tabsPreview.ItemSize = New Size(0, 1)

        '/ Выбираем дату (сегодня или предыдущая) - во второй вкладке
        tbD_OFORM_PEREVOD.Text = Current.Date.ToString("dd'.'MM'.'yyyy")
        ' Index 2 needs at least three items in the combo, or the assignment throws.
        cmbKBPr1.SelectedIndex = 2
        tbKBDate1.Text = Current.Date.ToString("dd'.'MM'.'yyyy")
    End Sub

    Private Sub cbRemoveAlreadyInDB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbRemoveAlreadyInDB.CheckedChanged
        SetFilter()
    End Sub

    Private Sub FrmXmlDoc_PsLoad_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        IsClosing = True
    End Sub

#Region "Support ..."

    Private Sub RefreshStatus()

        ' With no current row, for example an empty grid, the counter shows 0 and the info line is
        ' cleared.
        If tableVBK.CurrentRow Is Nothing Then
            txtCount.Text = "0"
            txtInfo.Text = ""
        Else
            ' Index is zero-based, so the third of ten rows shows "3 / 10".
            txtCount.Text = (tableVBK.CurrentRow.Index + 1) & " / " & tableVBK.RowCount
            txtInfo.Text = "УК  №  " & tableVBK.CurrentRow.Cells("UNK").Value & "    " & tableVBK.CurrentRow.Cells("RESIDENT_NAME").Value
        End If
    End Sub

    Private Sub tableVBK_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tableVBK.CurrentCellChanged
        RefreshStatus()
    End Sub

    Private Sub cbAcceptVBK_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAcceptVBK.CheckedChanged
        ' The accept group is usable only while the box is checked.
        gbAccept.Enabled = DirectCast(sender, CheckBox).Checked
    End Sub

    Private Sub linkXSD_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkXSD.LinkClicked
        ' An empty Tag means no schema errors were stored; otherwise Tag holds the error text
        ' shown as a warning.
        If String.IsNullOrEmpty(linkXSD.Tag) Then
            Message.Information("Структура документа и формат данных не содержат ошибок.", _
                                "Логическая целостность данных ВБК будет проверена только на этапе принятия контракта (договора) на обслуживание.", _
                                Me.Text)
        Else
            Message.Warning(linkXSD.Tag.ToString, Me.Text)
        End If
    End Sub

#End Region


End Class
