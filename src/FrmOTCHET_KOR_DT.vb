' Prints the list of corrective customs declarations or corrective statistical forms, for one
' client and one PS or for all of them. On load the client list is filled from Read_Residents into
' DS_Residents, and each client choice refills the PS list from PS_SELECT into DS_PS. In both
' lists the item at index n stands for table row n-1, because «< все >» comes first. Printing
' turns the two indexes back into RESIDENT_ID and PS_ID, with 0 meaning all, and passes them to
' the report that the constructor flag chose.
Imports System.Data.SqlClient

''' <summary>
''' List of corrective declarations (New(True): customs declarations, report GTD_KOR) or of
''' corrective statistical forms (New(False): report STAT_FORM_KOR), for one client and PS or all.
''' </summary>
Public Class FrmOTCHET_KOR_DT

    ''' <summary>
    ''' Set once in the constructor. True prints Print_GTD_KOR and False prints Print_STAT_KOR.
    ''' </summary>
    Private ReadOnly pDT As Boolean
    ''' <summary>
    ''' Rows stay in the same order as the cmbResidents items after «&lt; все »». btnPrint_Click and
    ''' the PS refill depend on that order.
    ''' </summary>
    Private DS_Residents As New DataSet
    ''' <summary>
    ''' Cleared on every client change, so row n-1 always belongs to the client now selected.
    ''' </summary>
    Private DS_PS As New DataSet

    Public Sub New(ByVal DT As Boolean)
        InitializeComponent()
        pDT = DT
        ' Only the False case renames the window. True keeps the title set in the designer.
        If Not pDT Then Me.Text = "Список корректирующих статистических форм"
    End Sub

    Private Sub FrmOTCHET_KOR_DT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' A nonzero return resets the list to «< все >» alone. That way no item can point at a row
        ' Read_Residents may not have filled.
        If Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
            cmbResidents.Items.Add("< все >")
        End If
        ' Index 0 fires SelectedIndexChanged, which sets the PS list to "< все >".
        cmbResidents.SelectedIndex = 0
    End Sub

    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        ' Fill appends rows, so without this clear the previous client's PS would stay in front
        ' and shift every index.
        DS_PS.Clear()
        ' «< все >» runs no query, and the PS list then offers only «< все >».
        If cmbResidents.SelectedIndex > 0 Then
            Read_PS_By_Resident(cmbPS, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")))
        End If
        cmbPS.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Adds the PS of the client after "&lt; все &gt;", rows of DS_PS in the same order.
    ''' </summary>
    Private Function Read_PS_By_Resident(ByRef CmbPS As ComboBox, ByVal RESIDENT_ID As Integer) As Integer
        Try
            ' gConString is the shared connection. @TYPE is fixed at 0, and the two ids go in as
            ' parameters.
            Dim AdapterM As New SqlDataAdapter("EXECUTE PS_SELECT @BANK_ID = @BANK_ID, @RESIDENT_ID = @RESIDENT_ID, @TYPE = 0", gConString)
            AdapterM.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            AdapterM.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
            AdapterM.SelectCommand.CommandTimeout = gCommandTimeout
            AdapterM.Fill(DS_PS)
            ' Returns 8 when the client has no PS, 16 after an exception (with a message), and 0
            ' on success. Only the success path adds items.
            If DS_PS.Tables.Count = 0 OrElse DS_PS.Tables(0).Rows.Count <= 0 Then Return 8
            For i As Integer = 0 To DS_PS.Tables(0).Rows.Count - 1
                CmbPS.Items.Add(DS_PS.Tables(0).Rows(i).Item("N_PS").ToString.Trim)
            Next
            Return 0
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы  PS." & Chr(13) & Chr(10) & ex.ToString, "Сообщение об ошибке")
            Return 16
        Finally
            ' Runs on every path, including the early Return 8, so the shared connection is left
            ' closed.
            gConString.Close()
        End Try
    End Function

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' 0 stands for "all" in the report procedures.
        Dim vRESIDENT_ID As Integer = 0
        Dim vPS_ID As Integer = 0
        ' Example: the third item (index 2) reads DS_Residents row 1.
        If cmbResidents.SelectedIndex > 0 Then
            vRESIDENT_ID = CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID"))
        End If
        If cmbPS.SelectedIndex > 0 Then
            vPS_ID = CInt(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("PS_ID"))
        End If

        ' 1 is the default mode. The window option switches to 0 and opens the viewer form before
        ' the report call is made.
        Dim TypePrint As Integer = 1
        If RadioBtnPrintWindow.Checked Then
            TypePrint = 0
            Dim FrmRV As New FrmReportViewer
            FrmRV.Text = Me.Text
            FrmRV.Show()
        End If
        If pDT Then
            FrmReportViewer.Print_GTD_KOR(TypePrint, vRESIDENT_ID, vPS_ID)
        Else
            FrmReportViewer.Print_STAT_KOR(TypePrint, vRESIDENT_ID, vPS_ID)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
