Option Strict Off
Option Explicit On

Imports BCCAS
Imports System.Windows.Forms
Partial Public Class FrmMainNew
    Inherits System.Windows.Forms.Form

#Region "788П_ES"

	'UPGRADE_WARNING: Event mnu788P_ES_Make.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnu788P_ES_Make_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu788P_ES_Make.Click
		Dim Frm788P_ES788 As New Frm788P_ES
		Frm788P_ES788.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event mnu788P_ES_Arj.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnu788P_ES_Arj_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu788P_ES_Arj.Click
		Dim Frm788P_ES_ARJ788 As New Frm788P_ES_ARJ
		Frm788P_ES_ARJ788.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event mnu788P_ES_Journal.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnu788P_ES_Journal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu788P_ES_Journal.Click
		Dim Frm788P_ES_JOURNAL788 As New Frm788P_ES_JOURNAL
		Frm788P_ES_JOURNAL788.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event mnu788P_ES_UV.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnu788P_ES_UV_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu788P_ES_UV.Click
		Dim Frm788P_ES_ARJ_KVIT788 As New Frm788P_ES_ARJ_KVIT
		Frm788P_ES_ARJ_KVIT788.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event mnu788P_ES_Kvit.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnu788P_ES_Kvit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu788P_ES_Kvit.Click
		Dim Frm788P_ES_KVIT788 As New Frm788P_ES_KVIT
		Frm788P_ES_KVIT788.ShowDialog()
	End Sub
#End Region
#Region "GTD"
	'UPGRADE_WARNING: Event MnuGTD_ES.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub MnuGTD_ES_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuGTD_ES.Click
		Dim FrmGTD_ES788 As New FrmGTD_ES
		FrmGTD_ES788.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event MnuGTD_ARJ.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub MnuGTD_ARJ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuGTD_ARJ.Click
		Dim FrmGTD_ARJ788 As New FrmGTD_ARJ
		FrmGTD_ARJ788.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event MnuGTD_ARJ_JOURNAL.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub MnuGTD_ARJ_JOURNAL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuGTD_ARJ_JOURNAL.Click
		Dim FrmGTD_ARJ_JOURNAL788 As New FrmGTD_ARJ_JOURNAL
		FrmGTD_ARJ_JOURNAL788.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event MnuFrmGTD_ARJ_KVITOK.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub MnuFrmGTD_ARJ_KVITOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuFrmGTD_ARJ_KVITOK.Click
		Dim FrmGTD_ARJ_KVITOK788 As New FrmGTD_ARJ_KVITOK
		FrmGTD_ARJ_KVITOK788.ShowDialog()
	End Sub

	'вызов формы-уведомления о найденных паспортах сделок контейнеров, формируемых по ДТ
	'UPGRADE_WARNING: Event MnuGTD_KVIT_UNLOAD.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub MnuGTD_KVIT_UNLOAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuGTD_KVIT_UNLOAD.Click
		Dim FrmGTD_KVIT_UNLOAD788 As New FrmGTD_KVIT_UNLOAD
		FrmGTD_KVIT_UNLOAD788.ShowDialog()
	End Sub

    'UPGRADE_WARNING: Event mnuDT_REPORTfromFTSMnu.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuDT_REPORTfromFTSMnu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDT_REPORTfromFTSMnu.Click
        Dim FrmDT_REPORT As New FrmDT_LOAD_REPORT
        FrmDT_REPORT.ShowDialog()
    End Sub

    'UPGRADE_WARNING: Event mnuKDT_REPORTfromFTSMnu.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuKDT_REPORTfromFTSMnu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuKDT_REPORTfromFTSMnu.Click
        ' The customs-declaration report and the invoice report share FrmOTCHET_KOR_DT; only the
        ' constructor flag distinguishes them (True here, False in the other handler).
        Dim FrmKDT_REPORT As New FrmOTCHET_KOR_DT(True)
        FrmKDT_REPORT.ShowDialog()
    End Sub
#End Region
#Region "СТАТ_ES"
	'UPGRADE_WARNING: Event MnuSTAT_ES.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub MnuSTAT_ES_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuSTAT_ES.Click
		Dim FrmSTAT_ES788 As New FrmSTAT_ES
		FrmSTAT_ES788.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event MnuSTAT_ARJ.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub MnuSTAT_ARJ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuSTAT_ARJ.Click
		Dim FrmSTAT_ARJ788 As New FrmSTAT_ARJ
		FrmSTAT_ARJ788.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event MnuSTAT_ARJ_JOURNAL.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub MnuSTAT_ARJ_JOURNAL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuSTAT_ARJ_JOURNAL.Click
		Dim FrmSTAT_ARJ_JOURNAL788 As New FrmSTAT_ARJ_JOURNAL
		FrmSTAT_ARJ_JOURNAL788.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event MnuFrmSTAT_ARJ_KVITOK.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub MnuFrmSTAT_ARJ_KVITOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuFrmSTAT_ARJ_KVITOK.Click
		Dim FrmSTAT_ARJ_KVITOK788 As New FrmSTAT_ARJ_KVITOK
		FrmSTAT_ARJ_KVITOK788.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event MnuSTAT_KVIT_UNLOAD.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub MnuSTAT_KVIT_UNLOAD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuSTAT_KVIT_UNLOAD.Click
		Dim FrmSTAT_KVIT_UNLOAD788 As New FrmSTAT_KVIT_UNLOAD
		FrmSTAT_KVIT_UNLOAD788.ShowDialog()
	End Sub

    'UPGRADE_WARNING: Event mnuSF_REPORTfromFTSMnu_.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuSF_REPORTfromFTSMnu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSF_REPORTfromFTSMnu_.Click
        Dim FrmSF_REPORT As New FrmSF_LOAD_REPORT
        FrmSF_REPORT.ShowDialog()
    End Sub

    'UPGRADE_WARNING: Event mnuKSF_REPORTfromFTSMnu_.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuKSF_REPORTfromFTSMnu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuKSF_REPORTfromFTSMnu_.Click
        ' This is the same form as the declaration report, opened with False instead of True.
        Dim FrmKDT_REPORT As New FrmOTCHET_KOR_DT(False)
        FrmKDT_REPORT.ShowDialog()
    End Sub
#End Region
#Region "211 ПР"
	'UPGRADE_WARNING: Event mnu211Pr_ES.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnu211Pr_ES_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu211Pr_ES.Click
		Dim Frm211PR211 As New Frm211PR
		Frm211PR211.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event mnu211Pr_ARJ.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnu211Pr_ARJ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu211Pr_ARJ.Click
		Dim Frm211PR_ARJ211 As New Frm211PR_ARJ
		Frm211PR_ARJ211.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event mnu211Pr_ARJ_JOURNAL.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnu211Pr_ARJ_JOURNAL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu211Pr_ARJ_JOURNAL.Click
		Dim Frm211PR_ARJ_JOURNAL211 As New Frm211PR_ARJ_JOURNAL
		Frm211PR_ARJ_JOURNAL211.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event mnu211Pr_KVITOK.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnu211Pr_KVITOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu211Pr_KVITOK.Click
		Dim Frm211PR_KVITOK211 As New Frm211PR_KVITOK
		Frm211PR_KVITOK211.ShowDialog()
	End Sub
#End Region

#Region "172У_ES"
	'UPGRADE_WARNING: Event mnu172U_ES_Make.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnu172U_ES_Make_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu172U_ES_Make.Click
		Dim Frm172U_ES172 As New Frm172U_ES
		Frm172U_ES172.ShowDialog()
	End Sub
	'UPGRADE_WARNING: Event mnu172U_ES_ARJ.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnu172U_ES_Arj_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu172U_ES_ARJ.Click
		Dim Frm172U_ES_ARJ172 As New Frm172U_ES_ARJ
		Frm172U_ES_ARJ172.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event mnu172U_ES_Journal.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnu172U_ES_Journal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu172U_ES_Journal.Click
		Dim Frm172U_ES_JOURNAL172 As New Frm172U_ES_JOURNAL
		Frm172U_ES_JOURNAL172.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event mnu172U_ES_UV.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnu172U_ES_UV_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu172U_ES_UV.Click
		Dim Frm172U_ES_ARJ_KVIT172 As New Frm172U_ES_ARJ_KVIT
		Frm172U_ES_ARJ_KVIT172.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event mnu172U_ES_Kvit.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnu172U_ES_Kvit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu172U_ES_Kvit.Click
		Dim Frm172U_ES_KVIT172 As New Frm172U_ES_KVIT
		Frm172U_ES_KVIT172.ShowDialog()
	End Sub

#End Region

#Region "Передача документов между клиентами внутри филиала банка"
	'UPGRADE_WARNING: Event mnuExportToClient.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuExportToClient_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExportToClient.Click
		Dim FrmSELNEZO_EXPORT As New FrmSELNEZO_EXPORT
		FrmSELNEZO_EXPORT.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event mnuImportFromClient.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuImportFromClient_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuImportFromClient.Click
		Dim FrmSELNEZO_IMPORT As New FrmSELNEZO_IMPORT
		FrmSELNEZO_IMPORT.ShowDialog()
	End Sub
#End Region

#Region "Справка"
	'UPGRADE_WARNING: Event mnuAboutVK_UVED.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuAboutVK_UVED_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAboutVK_UVED.Click

		' The file name is joined to gAppBCCASPath with a backslash, so VK_UVED.doc must sit
		' directly in that folder.
		OpenWordFile(Common.gAppBCCASPath + "\VK_UVED.doc")

	End Sub
#End Region

#Region "Сервис"
	''UPGRADE_WARNING: Event mnuService.DropDownOpened may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuService_DropDownOpened(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuService.DropDownOpened
		' Visibility and Enabled are recalculated every time the Service menu opens, so the item
		' follows the current bank even after a switch. It is shown only when REGNB is exactly
		' "2629/0000".
		If (Current.Bank.REGNB = "2629/0000") Then
			mnuStreamingPrintVBK_SPD.Visible = True
			mnuStreamingPrintVBK_SPD.Enabled = True
		Else
			mnuStreamingPrintVBK_SPD.Visible = False
			mnuStreamingPrintVBK_SPD.Enabled = False
		End If
	End Sub

	'UPGRADE_WARNING: Event mnuMassPereof.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuMassPereof_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMassPereof.Click
		Dim FrmPereofAllPS As New FrmPereofAllPS
		FrmPereofAllPS.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event mnuMassClose.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuMassClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMassClose.Click
		Dim FrmCloseAllPS As New FrmCloseAllPS
		FrmCloseAllPS.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event mnuMassCloseOpenEdit.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuMassCloseOpenEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMassCloseOpenEdit.Click
		Dim FrmDocClose_Open As New FrmDocClose_Open
		FrmDocClose_Open.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event mnuMassSetPrizFix.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuMassSetPrizFix_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMassSetPrizFix.Click
		Dim FrmSetPRIZ_FIXAllPS As New FrmSetPRIZ_FIXAllPS
		FrmSetPRIZ_FIXAllPS.ShowDialog()
	End Sub

	'UPGRADE_WARNING: Event mnuMassSetPDInfo.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuMassSetPDInfo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMassSetPDInfo.Click
		Dim FrmSet_Rekv_PD As New FrmSet_Rekv_PD
		FrmSet_Rekv_PD.ShowDialog()
	End Sub

	Private Sub mnuMassRecommendtoTransfer4512U_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMassRecommendtoTransfer4512U.Click
		Dim FrmMassRecommendtoTransfer4512U As New FrmMassRecommendtoTransfer4512U
		FrmMassRecommendtoTransfer4512U.ShowDialog()
	End Sub
#End Region

#Region "Приём к учёту уведомлений по контейнерам (Форма №1.2.16U)"
	''UPGRADE_WARNING: Event mnuAcceptUKLoad.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuAcceptUKLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAcceptUKLoad.Click
		' Using disposes the dialog once it closes, because a form shown with ShowDialog is only
		' hidden when it closes, not disposed.
		Using xmlDocListForm As New FrmXmlDoc_ListView
			xmlDocListForm.ShowDialog()
		End Using
	End Sub

	''UPGRADE_WARNING: Event mnuAcceptUKArch.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuAcceptUKArch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAcceptUKArch.Click
		Dim FrmXmlDoc_1216_ARJ As New FrmXmlDoc_1216_ARJ
		FrmXmlDoc_1216_ARJ.ShowDialog()
	End Sub
#End Region

	''UPGRADE_WARNING: Event mnuAcceptUKRequest.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuAcceptUKRequest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAcceptUKRequest.Click
		Dim FrmVBKRequest As New FrmVBKRequest
		FrmVBKRequest.ShowDialog()
	End Sub

	''UPGRADE_WARNING: Event mnuFilialAcceptUK.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuFilialAcceptUK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFilialAcceptUK.Click
        ' This item opens no form; it only shows an information message, and the menu entry stays
        ' active.
        BCCAS.Message.Information("В связи со вступлением в силу Указания Банка России №6663-У данная функциональность временно недоступна." & Chr(13) & Chr(10) & "В ближайшем обновлении АСВКБ функциональность будет модернизирована.", "")
    End Sub

	''UPGRADE_WARNING: Event mnuFilialAcceptDogovor.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuFilialAcceptDogovor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFilialAcceptDogovor.Click
        ' As with the branch-acceptance item above, this shows a message and performs no action.
        BCCAS.Message.Information("В связи со вступлением в силу Указания Банка России №6663-У данная функциональность временно недоступна." & Chr(13) & Chr(10) & "В ближайшем обновлении АСВКБ функциональность будет модернизирована.", "")
	End Sub

	''UPGRADE_WARNING: Event mnuTransferBetweenClients.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuTransferBetweenClients_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTransferBetweenClients.Click
		' The resident ID is read when the item is clicked, so the dialog works on whichever
		' resident is current at that moment.
		Dim frmTransfer As New FrmTransferInformationCl_to_Cl(MDI.CurrentID.RESIDENT_ID)
		frmTransfer.ShowDialog()
	End Sub

    'UPGRADE_WARNING: Event mnuLoad.DropDownOpening may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuLoad_DropDownOpening(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLoad.DropDownOpening
        ' Only Visible is toggled here, and it is recalculated on every opening of the Load menu.
        ' The Word import item appears only when REGNB is exactly "3328/0000".
        If (Current.Bank.REGNB = "3328/0000") Then
            mnuWordLoad.Visible = True
        Else
            mnuWordLoad.Visible = False
        End If
    End Sub

    ''UPGRADE_WARNING: Event mnuCSVLoadResident.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuCSVLoadResident_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCSVLoadResident.Click
        ' TypeCsv is the only thing that differs between the five CSV items, all of which open the
        ' same FrmImportCSV. It must be set before the form is created and shown.
        VK.TypeCsv = "RESIDENT"
        Dim FrmImportCSV As New FrmImportCSV
        FrmImportCSV.ShowDialog()
    End Sub

    ''UPGRADE_WARNING: Event mnuCSVLoadOplata.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuCSVLoadOplata_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCSVLoadOplata.Click
        VK.TypeCsv = "OPLATA"
        Dim FrmImportCSV As New FrmImportCSV
        FrmImportCSV.ShowDialog()
    End Sub

    ''UPGRADE_WARNING: Event mnuCSVLoadSprValOpr.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuCSVLoadSprValOpr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCSVLoadSprValOpr.Click
        VK.TypeCsv = "SPR_VAL_OPR"
        Dim FrmImportCSV As New FrmImportCSV
        FrmImportCSV.ShowDialog()
    End Sub

    ''UPGRADE_WARNING: Event mnuCSVLoadSprConfirm.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuCSVLoadSprConfirm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCSVLoadSprConfirm.Click
        VK.TypeCsv = "SPR_CONFIRM"
        Dim FrmImportCSV As New FrmImportCSV
        FrmImportCSV.ShowDialog()
    End Sub

    ''UPGRADE_WARNING: Event mnuCSVLoadLogInOut.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuCSVLoadLogInOut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCSVLoadLogInOut.Click
        VK.TypeCsv = "LOG_IN_OUT"
        Dim FrmImportCSV As New FrmImportCSV
        FrmImportCSV.ShowDialog()
    End Sub

    ''UPGRADE_WARNING: Event mnuCSVLoadTuner.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuCSVLoadTuner_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCSVLoadTuner.Click
		Dim FrmTuning_30 As New FrmTuning
		FrmTuning_30.ShowDialog()
	End Sub

    ''UPGRADE_WARNING: Event mnuWordLoad.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuWordLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuWordLoad.Click
        Dim FrmLoadWord As New FrmLoadWord
        FrmLoadWord.ShowDialog()
    End Sub

    ''UPGRADE_WARNING: Event mnuXMLLoad.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuXMLLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuXMLLoad.Click
		Dim xmlLoadForm As New FrmXMLLoad
		xmlLoadForm.ShowDialog()
	End Sub

	''UPGRADE_WARNING: Event mnuStreamingPrintVBK.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuStreamingPrintVBK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuStreamingPrintVBK.Click
		Dim FrmStreamPrintPSandVBK_30 As New FrmStreamPrintPSandVBK
		FrmStreamPrintPSandVBK_30.ShowDialog()
	End Sub

	''UPGRADE_WARNING: Event mnuStreamingPrintSPD.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuStreamingPrintSPD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuStreamingPrintSPD.Click
		Dim FrmStreamPrintSPR_138I As New FrmStreamPrintSPR_138I
		FrmStreamPrintSPR_138I.ShowDialog()
	End Sub

	''UPGRADE_WARNING: Event mnuStreamingPrintGraficFiles.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuStreamingPrintGraficFiles_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuStreamingPrintGraficFiles.Click
		Dim FrmStreamPrintGRAFIC_FILES As New FrmStreamPrintGRAFIC_FILES
		FrmStreamPrintGRAFIC_FILES.ShowDialog()
	End Sub

	''UPGRADE_WARNING: Event mnuStreamingPrintVBK_SPD.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuStreamingPrintVBK_SPD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuStreamingPrintVBK_SPD.Click
		Dim FrmStreamPrintVBK_SPD As New FrmStreamPrintVBK_SPD
		FrmStreamPrintVBK_SPD.ShowDialog()
	End Sub

#Region "Распределение зачисленных валютных средств"

    'UPGRADE_WARNING: Event mnuRaspredOplata.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuRaspredOplata_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRaspredOplata.Click
        ' The resident ID is taken at click time and passed to the constructor. The form does not
        ' follow later changes of the current resident.
        Dim frmRasp As New FrmRaspOplata(MDI.CurrentID.RESIDENT_ID)
        frmRasp.ShowDialog()
    End Sub

    'UPGRADE_WARNING: Event mnuRaspredPD.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuRaspredPD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRaspredPD.Click
        ' This uses the same click-time resident ID as the payment distribution item above, but
        ' opens the confirming-documents form.
        Dim frmRasp As New FrmRaspSpr_Confirm(MDI.CurrentID.RESIDENT_ID)
        frmRasp.ShowDialog()
    End Sub

    'UPGRADE_WARNING: Event mnuRaspredAll.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuRaspredAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRaspredAll.Click
        Dim FrmRaspredAll As New FrmRaspredAll
        FrmRaspredAll.ShowDialog()
    End Sub

    'UPGRADE_WARNING: Event mnuCancelRaspredAll.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuCancelRaspredAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCancelRaspredAll.Click
        Dim FrmCancelRaspredAll As New FrmCancelRaspredAll
        FrmCancelRaspredAll.ShowDialog()
    End Sub

    'UPGRADE_WARNING: Event mnuRaspredOtchet.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuRaspredOtchet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRaspredOtchet.Click
        Dim FrmOTCHET_RASPRED As New FrmOTCHET_RASPRED
        FrmOTCHET_RASPRED.ShowDialog()
    End Sub

#End Region

	'UPGRADE_WARNING: Event mnuPS_to_UK_Convert.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuPS_to_UK_Convert_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPS_to_UK_Convert.Click
		' The click handler only delegates. All checks, the user confirmation and the log writing
		' happen in PS_to_UK_Convert.
		PS_to_UK_Convert()
	End Sub

    'Получение количества ПС для массового приведения
    Private Function GetPStoUKCount() As Integer
        ' This counts the passports PS_UK_CONVERT_CONVERT_ALL would process for the current bank.
        ' It returns -1 after showing its own error, so callers must treat -1 as "already
        ' reported" and not as a count.
        Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_UK_CONVERT_COUNT", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            ' The output parameter has to be declared with its direction before execution so its
            ' value can be read back after the call.
            .Add("@COUNT_FOR_CONVERT", SqlDbType.Int).Direction = ParameterDirection.Output
        End With
        Dim rez = BCCAS.Security.Sql.ExecuteQuery(cmd)
        ' A Status of 0 means success. Any other value shows rez.Error and yields -1.
        If rez.Status = 0 Then
            ' CInt converts the output value after a successful call. A count of 0 means there is
            ' nothing to convert.
            Return CInt(cmd.Parameters("@COUNT_FOR_CONVERT").Value)
        Else
            ' The error is shown here so that the caller only has to stop on -1.
            BCCAS.Message.Error("Ошибка при определении количества ПС, рекомендованных для приведения к форме Инструкции Банка России № 181-И.", rez.Error, "")
            Return -1
        End If
    End Function

	'Массовое приведение ПС к форме Инструкции Банка России № 181-И
	Private Sub PS_to_UK_Convert()
		Dim oDataSet As New DataSet
		Dim RC As Integer = 0
		Dim res As Integer = 0
		Dim npacks As Integer = 0
		Dim cmdtext As String = ""
        Dim strTitile As String = "Массовое приведение ПС к форме Инструкции № 181-И"

        ' The bulk conversion is limited to the user whose network number is "000"; every other
        ' user gets a notice and nothing is sent to the database.
        If gUserNSet <> "000" Then
            MsgBox("Внимание!" & Chr(13) & Chr(10) & "Данная операция может быть выполнена только пользователем с сетевым номером равным ""000"".", MsgBoxStyle.Information, strTitile)
            Exit Sub
        End If

		' An empty or blank protocol path stops the run here, because the log is written into that
		' folder after the conversion has already been committed.
		If gPathProtokol.Trim.Length = 0 Then
			MsgBox("Не настроен путь к каталогу протоколов." + Chr(13) + Chr(10) + Chr(13) + Chr(10) +
				   "В пункте меню ""Файл"" / ""Настройка"" / ""Рабочие каталоги"" стартуйте форму ""Настройка рабочих каталогов""." + Chr(13) + Chr(10) +
				   "В разделе ""3. Прочие каталоги для хранения и обработки информации"" укажите каталог для протоколов, сохраните настройку и повторите операцию.", MsgBoxStyle.Information, strTitile)
			Exit Sub
		End If

		' Dir with the Directory attribute returns an empty string when nothing exists at the
		' configured path, so the run stops before the database is touched and before any log file
		' is created.
		If Dir(gPathProtokol, FileAttribute.Directory).Trim.Length = 0 Then
			MsgBox("Каталог для протоколов, указанный в настройках рабочих каталогов, не найден." + Chr(13) + Chr(10) + Chr(13) + Chr(10) +
				   "Проверьте информацию в пункте меню ""Файл"" / ""Настройка"" / ""Рабочие каталоги"" в форме ""Настройка рабочих каталогов""" + Chr(13) + Chr(10) +
				   "в разделе ""3. Прочие каталоги для хранения и обработки информации"".", MsgBoxStyle.Information, strTitile)
			Exit Sub
		End If

        ' The count comes first so the user sees how many passports will change before agreeing.
        ' No data is modified until the OK button is pressed.
        npacks = GetPStoUKCount()

        ' A result of -1 means GetPStoUKCount has already shown its own error, so nothing more is
        ' reported here. A count of 0 falls through to the "none found" notice.
        If Not npacks = -1 Then
            If npacks > 0 Then
                ' DefaultButton2 makes Cancel the default button, so pressing Enter does not start
                ' the bulk conversion by accident.
                If MsgBox("Найдено " + npacks.ToString + " ПС для приведения к форме Инструкции Банка России № 181-И." + Chr(13) + Chr(10) + Chr(13) + Chr(10) +
                    "Вы действительно хотите для " + npacks.ToString + " ПС выполнить приведение к форме Инструкции Банка России № 181-И ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, strTitile) = MsgBoxResult.Ok Then
                    ' Any exception from the conversion call, the RC lookup or the log branch ends
                    ' up in the outer Catch below. Finally still closes gConString on every exit,
                    ' including the Exit Sub statements inside the Select.
                    Try
                        'Формируем строку запроса к БД
                        cmdtext = "EXECUTE PS_UK_CONVERT_ALL " _
                                    + " @BANK_ID     = @BANK_ID" _
                                    + ", @UID        = @UID" _
                                    + ", @RC          = 0"

                        'Выполняем запрос к БД
                        Dim oDataAdapter = New SqlClient.SqlDataAdapter(cmdtext, gConString)
                        oDataAdapter.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
                        oDataAdapter.SelectCommand.Parameters.AddWithValue("@UID", Current.User.UID)
                        ' The bulk run and the list query both use gCommandTimeout rather than the
                        ' 30-second SqlCommand default, because they process every passport of the
                        ' bank in a single call.
                        oDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
                        ' Clear removes the rows but keeps the tables and their columns, so a
                        ' rerun starts from empty data.
                        oDataSet.Clear()
                        oDataAdapter.Fill(oDataSet)
                        ' RC is read from row 0 of the last result set the procedure returns. If
                        ' that set has no rows, the indexer throws and the outer Catch reports the
                        ' failure.
                        RC = oDataSet.Tables(oDataSet.Tables.Count - 1).Rows(0).Item("RC")

                        ' Codes 10, 20 and 100 each show their own message and stop the run. Only
                        ' code 0 writes the log, and any other value is shown with its number.
                        Select Case RC
                            Case 10 'Ошибка при массовом приведении ПС к форме Инструкции Банка России № 181-И.
                                MsgError("Ошибка при массовом приведении ПС к форме Инструкции Банка России № 181-И.", strTitile)
                                Exit Sub
                            Case 20 'Ошибка при добавление событий о коррекции в журнал событий.
                                MsgError("Ошибка при добавление событий о коррекции в журнал событий.", strTitile)
                                Exit Sub
                            Case 100 'Пользователь не сущ.
                                MsgError("Пользователь не существует.", strTitile)
                                Exit Sub
                            Case 0 '0-Процесс выполнен успешно
                                ' This runs only after a successful conversion and before the log
                                ' is written.
                                EditDocument(MDIForm.UK)

                                Dim i As Integer = 0
                                Dim fromFile As Integer = 0
                                Dim catalog_name As String = ""
                                Dim jj As Integer = 0
                                Dim Names() As String
                                Dim s As String = ""

                                'Формируем список ПС, приведённых к форме Инструкции Банка России № 181-И.
                                fromFile = FreeFile()

                                ' A backslash is appended only when the trimmed path lacks one, so
                                ' "C:\Prot" and "C:\Prot\" both produce "C:\Prot\PS_CONVERT.TXT".
                                If Mid(Trim(gPathProtokol), Len(Trim(gPathProtokol)), 1) <> "\" Then
                                    catalog_name = gPathProtokol & "\"
                                Else
                                    catalog_name = gPathProtokol
                                End If

                                ' OpenMode.Output creates the file or truncates it, so the log
                                ' holds only the latest run. The file is created even if the list
                                ' below turns out to be empty.
                                FileOpen(fromFile, catalog_name & "PS_CONVERT.TXT", OpenMode.Output)

                                Try
                                    ' The list comes from a separate procedure called after the
                                    ' conversion. The log therefore shows whatever
                                    ' PS_UK_CONVERT_LIST returns for the bank, not rows captured
                                    ' during the run.
                                    oDataAdapter = New SqlClient.SqlDataAdapter("EXECUTE PS_UK_CONVERT_LIST @BANK_ID = @BANK_ID", gConString)
                                    oDataAdapter.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
                                    oDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
                                    ' After Clear, the default table mapping fills Tables(0)
                                    ' again, so the list rows are read from Tables(0) below.
                                    oDataSet.Clear()
                                    oDataAdapter.Fill(oDataSet)
                                    ' With no rows, the file stays empty, but it is still closed,
                                    ' reported and opened in Notepad.
                                    If oDataSet.Tables(0).Rows.Count > 0 Then
                                        PrintLine(fromFile, "======================================================================================================================")
                                        PrintLine(fromFile, "Список Паспортов сделок, приведённых к форме Инструкции Банка России № 181-И")
                                        PrintLine(fromFile, "======================================================================================================================")
                                        PrintLine(fromFile, "")
                                        PrintLine(fromFile, "Файл протокола : " + catalog_name & "PS_CONVERT.TXT")
                                        PrintLine(fromFile, "Дата и время приведения Паспортов сделок к форме Инструкции Банка России № 181-И:" & Now)
                                        PrintLine(fromFile, "Всего приведено к форме Инструкции Банка России № 181-И Паспортов сделок: " & oDataSet.Tables(0).Rows.Count.ToString)
                                        PrintLine(fromFile, "")
                                        PrintLine(fromFile, "======================================================================================================================")
                                        PrintLine(fromFile, "| Номер |              Клиент Банка                 |      ИНН     |    КПП    |       Номер ПС         |   Дата ПС  |")
                                        PrintLine(fromFile, "|  п/п  |                                           |              |           |                        |            |")
                                        PrintLine(fromFile, "======================================================================================================================")
                                        ' Each row uses fixed widths to line up under the header:
                                        ' number 4 plus 6 spaces, client name 43, INN 14, KPP 11,
                                        ' passport number 24, date 12, separated by single spaces.
                                        For i = 0 To oDataSet.Tables(0).Rows.Count - 1
                                            ' A null passport date becomes 12 spaces so the date
                                            ' column keeps its width. A real date formats to 10
                                            ' characters, for example "05.03.2019", and is then
                                            ' padded to 12.
                                            If IsDBNull(oDataSet.Tables(0).Rows(i).Item("D_PS")) Then
                                                s = Space(12)
                                            Else
                                                ' Format uses the "dd.MM.yyyy" pattern explicitly,
                                                ' so the date layout in the log does not follow the
                                                ' user's regional settings.
                                                s = Format(oDataSet.Tables(0).Rows(i).Item("D_PS"), "dd.MM.yyyy")
                                            End If

                                            ' A trimmed name of up to 43 characters fits on one
                                            ' line. A longer name is handed to SplitText2 with a
                                            ' width of 43 and printed over several lines.
                                            If oDataSet.Tables(0).Rows(i).Item("NAMER").ToString.Trim.Length <= 43 Then
                                                ' The name is padded without being trimmed, so
                                                ' leading spaces in NAMER shift the columns after
                                                ' it.
                                                PrintLine(fromFile, CStr(i + 1).PadLeft(4) _
                                                      & "      " _
                                                      & oDataSet.Tables(0).Rows(i).Item("NAMER").ToString.PadRight(43) _
                                                      & " " _
                                                      & oDataSet.Tables(0).Rows(i).Item("INN").ToString.PadRight(14) _
                                                      & " " _
                                                      & oDataSet.Tables(0).Rows(i).Item("KPP").ToString.PadRight(11) _
                                                      & " " _
                                                      & oDataSet.Tables(0).Rows(i).Item("N_PS").ToString.PadRight(24) _
                                                      & " " _
                                                      & s.PadRight(12) _
                                                      & " ")
                                            Else
                                                'UPGRADE_WARNING: Lower bound of array Names was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-B725-476C-87D4-A35FF1BA013E"'
                                                ReDim Names(0)
                                                Call SplitText2(oDataSet.Tables(0).Rows(i).Item("NAMER").ToString.Trim, 43, Names)
                                                ' The first line holds Names(0) together with all
                                                ' the other columns. When UBound(Names) is below 1,
                                                ' no line is written for this row.
                                                If UBound(Names) >= 1 Then
                                                    PrintLine(fromFile, CStr(i + 1).PadLeft(4) _
                                                                      & "      " _
                                                                      & Names(0).ToString.Trim.PadRight(43) _
                                                                      & " " _
                                                                      & oDataSet.Tables(0).Rows(i).Item("INN").ToString.PadRight(14) _
                                                                      & " " _
                                                                      & oDataSet.Tables(0).Rows(i).Item("KPP").ToString.PadRight(11) _
                                                                      & " " _
                                                                      & oDataSet.Tables(0).Rows(i).Item("N_PS").ToString.PadRight(24) _
                                                                      & " " _
                                                                      & s.PadRight(12) _
                                                                      & " ")
                                                    ' Continuation lines carry only name text; the
                                                    ' number and the other columns are left blank.
                                                    For jj = 1 To UBound(Names) - 1
                                                        PrintLine(fromFile, Space(4) _
                                                          & "      " _
                                                          & Names(jj).ToString.Trim.PadRight(43) _
                                                          & " " _
                                                          & Space(10) _
                                                          & " " _
                                                          & Space(6) _
                                                          & " " _
                                                          & Space(19))
                                                    Next
                                                End If
                                            End If
                                        Next
                                        PrintLine(fromFile, "=========================================================================================================================")
                                    End If
                                Catch ex As Exception
                                    ' The conversion has already been committed at this point, so
                                    ' a failure while building the log is reported but not
                                    ' rethrown. The file is still closed and the completion
                                    ' message is still shown.
                                    MsgError("Ошибка при формировании протокола выполнения операции." + Chr(13) + Chr(10) + Chr(13) + Chr(10) +
                                             ex.ToString, strTitile)
                                    gConString.Close()
                                End Try

                                ' Every path past FileOpen reaches this line, because the inner
                                ' Catch does not leave the Case.
                                FileClose(fromFile)

                                ' The message names the log file and also points to the query
                                ' generator, because the log may be empty or incomplete if the
                                ' list step failed.
                                MsgBox("Массовое приведение ПС к форме Инструкции Банка России № 181-И выполнено." + Chr(13) + Chr(10) + Chr(13) + Chr(10) +
                                       "Список ПС, приведённых к форме Инструкции Банка России № 181-И, можно посмотреть в файле протокола " + catalog_name & "PS_CONVERT.TXT" + Chr(13) + Chr(10) +
                                       "или сформировать с помощью приложения ""Генератор запросов"" с использованием источника информации ""СПИСОК ПС, ПРИВЕДЁННЫХ К ФОРМЕ ИНСТРУКЦИИ БАНКА РОССИИ № 181-И""", MsgBoxStyle.Information, strTitile)

                                ' Shell is called with Wait set to False, so Notepad opens the log
                                ' and this handler returns without waiting for it to close.
                                res = Shell("notepad.exe " + catalog_name & "PS_CONVERT.TXT", AppWinStyle.NormalFocus, False, -1)
                            ' An unknown code changes nothing here and writes no log. Only the raw
                            ' value is shown.
                            Case Else 'Необработанный код возврата
                                MsgError("Необработанный код возврата : " + RC.ToString, strTitile)
                        End Select
                        ' Exit Sub inside Try still runs Finally, so the connection is closed on
                        ' this path as well.
                        Exit Sub
                    Catch ex As Exception
                        ' ex.ToString includes the stack trace, so the message box shows the full
                        ' exception text rather than just its message.
                        MsgError("Ошибка при массовом приведении ПС к форме Инструкции Банка России № 181-И." + Chr(13) + Chr(10) + Chr(13) + Chr(10) +
                                 ex.ToString, strTitile)
                        Exit Sub
                    Finally
                        gConString.Close()
                    End Try
                End If
            Else
                MsgBox("Не найдены действующие ПС для приведения к форме Инструкции Банка России № 181-И", MsgBoxStyle.Information, strTitile)
            End If
        End If
    End Sub

#Region "Помощь"
    'UPGRADE_WARNING: Event mnuHelp.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelp.Click
        ' The help topic is fixed to "Newtopic2.htm", whatever document is active.
        VKHelp.ShowHelp(Me, System.Windows.Forms.HelpNavigator.Topic, "Newtopic2.htm")
    End Sub

    'UPGRADE_WARNING: Event mnuAccountInfo.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuAccountInfo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAccountInfo.Click
        Current.User.ShowInformation()
    End Sub

    'UPGRADE_WARNING: Event mnuContacts.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuContacts_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuContacts.Click
        Current.Application.ShowContacts()
    End Sub

    'UPGRADE_WARNING: Event mnuAboutProgram.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuAboutProgram_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAboutProgram.Click
        Current.Application.ShowAbout()
    End Sub

    'UPGRADE_WARNING: Event mnuAboutNews.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuAboutNews_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAboutNews.Click
        ' The news form is disposed when the dialog closes, in the same way as the list form
        ' above.
        Using newsForm As New FrmWhatsNew
            newsForm.ShowDialog()
        End Using
    End Sub
#End Region

	'UPGRADE_WARNING: Event mnuSettingsInterface.DropDownOpening may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub mnuSettingsInterface_DropDownOpening(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSettingsInterface.DropDownOpening
		' The check mark is synced from the toolbar each time the submenu opens, because the click
		' handler below flips only the toolbar's Visible property.
		mnuShowToolDocuments.Checked = toolDocuments.Visible
	End Sub

    'UPGRADE_WARNING: Event mnuShowToolDocuments.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuShowToolDocuments_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuShowToolDocuments.Click
        ' The toolbar's visibility is toggled directly. The check mark catches up the next time
        ' the Settings submenu opens.
        toolDocuments.Visible = Not toolDocuments.Visible
    End Sub
End Class
