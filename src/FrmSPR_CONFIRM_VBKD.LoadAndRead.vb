' Opens a form for a payment document (ПД) taken from a transfer ВБК. The constructor stores the
' resident, PS and optional ПД ids. The Load handler then fills the lookup lists and either
' prepares a new record or reads an existing one. Reading calls a stored procedure with the bank
' and the stored ids, then fills the fields from the result.
Option Explicit On
Imports System.Data.SqlClient
Imports BCCAS

Partial Public Class FrmSPR_CONFIRM_VBKD
    Inherits System.Windows.Forms.Form

    Dim RESIDENT_ID As Integer = 0
    Dim PS_ID As Integer = 0
    ''' <summary>
    ''' Zero means no existing document, so Load prepares a new one instead of reading.
    ''' </summary>
    Dim PD_ID As Integer = 0 'ID_PD
    Dim pPD_VBK_ID As String = ""
    Dim pKODD_XML As String = ""
    Dim DS_CONFIRM_DOC As New DataSet
    Dim strD_DOC As String = "" 'ID_PD
    Dim prPD As Boolean = True
    Dim SPR_CONFIRM_GTD_ID As String = "" 'ID ГТД
    Private Sub ReadPDVBK(ByVal PD_VBK_ID As Integer)
        Dim sqlCmd As SqlCommand
        sqlCmd = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_VBK_SELECT_PD_BY_ID", CommandType.StoredProcedure)
        sqlCmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        sqlCmd.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
        sqlCmd.Parameters.AddWithValue("@PS_ID", PS_ID)
        sqlCmd.Parameters.AddWithValue("@PD_VBK_ID", PD_VBK_ID)
        Dim ei As Security.ExecuteQueryInfo
        ' On a failed status an error is shown and the sub returns, leaving the fields unfilled.
        ei = Security.Sql.ExecuteQuery(sqlCmd)
        If ei.Status <> Security.ExecuteCommandStatus.OK Then
            Message.Error("Ошибка чтения информации ПД из переводной ВБК.", ei.Error, Me.Text)
            Exit Sub
        End If
        ' Only the first returned row is used.
        FillFields(ei.DT.Rows(0))
    End Sub

    Public Sub New(ByVal pRESIDENT_ID As Integer, ByVal pPS_ID As String, Optional ByVal pPD_ID As Integer = 0)
        InitializeComponent()
        RESIDENT_ID = pRESIDENT_ID
        PD_ID = pPD_ID
        ' The PS id arrives as text; CInt raises an exception if it is not numeric.
        PS_ID = CInt(pPS_ID)
    End Sub

    Private Sub FrmSPR_CONFIRM_VBKD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TabSPR_CONFIRM.SelectedTab = TabOSNOV
        TabNotVisible.Dispose()

        Dim i As Integer
        Call FillInstructionIdentification(cmbPRIZ_138, "PD")

        cmbVALP.Items.Clear()
        cmbNameVALP.Items.Clear()
        If VK.VALWRead_For_2(cmbVALP, cmbNameVALP) = 0 Then
            cmbVALP.SelectedIndex = -1
            cmbNameVALP.SelectedIndex = -1
        End If

        cmbVALK.Items.Clear()
        ' The contract-currency lists copy the payment-currency lists item by item, so the same
        ' index means the same currency in both.
        For i = 0 To cmbVALP.Items.Count - 1
            cmbVALK.Items.Add(cmbVALP.Items(i))
        Next i
        cmbVALK.SelectedIndex = -1
        cmbVALK.Text = ""

        cmbNameVALK.Items.Clear()
        For i = 0 To cmbNameVALP.Items.Count - 1
            cmbNameVALK.Items.Add(cmbNameVALP.Items(i))
        Next i
        cmbNameVALK.SelectedIndex = -1

        cmbPRIZ_POST.Items.Clear()
        ' Item index i stands for sign code i+1, for example SelectedIndex 2 is code 3.
        cmbPRIZ_POST.Items.Add("1 – исполнение резидентом обязательств по контракту в счет ранее полученного аванса от нерезидента")
        cmbPRIZ_POST.Items.Add("2 - предоставление резидентом коммерческого кредита нерезиденту в виде отсрочки оплаты")
        cmbPRIZ_POST.Items.Add("3 - исполнение нерезидентом обязательств по контракту в счет ранее полученного аванса от резидента")
        cmbPRIZ_POST.Items.Add("4 - предоставление нерезидентом коммерческого кредита резиденту в виде отсрочки оплаты")
        cmbPRIZ_POST.Items.Add("5 - непредставление СПД в соответствии с абз.6 п.8.8 181-И")
        cmbPRIZ_POST.SelectedIndex = -1

        cmbKODS.Items.Clear()
        cmbName_KODS.Items.Clear()
        If VK.CountryRead(cmbName_KODS, cmbKODS) = 0 Then
            cmbKODS.SelectedIndex = -1
            cmbName_KODS.SelectedIndex = -1
        End If

        FillTabThird_Party(0)

        If PD_ID = 0 Then
            ' Создаем ОД на основании СПД.
            PrepareForAddSPR_CONFIRM_VBK()
        Else
            ReadPDVBK(PD_ID)
            ' Without Modify rights on ПД, saving is disabled and the title shows that the form is
            ' a view only.
            If Not MDI.IsAccess(MDI.MDIForm.PD, Security.User.Access.Modify) Then
                btnSave.Enabled = False
                Me.Text = "Просмотр ПД из переводной ВБК"
            End If
        End If

        SetLabelsBold(Me)
    End Sub
End Class
