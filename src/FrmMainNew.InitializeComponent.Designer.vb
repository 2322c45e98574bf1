Partial Class FrmMainNew
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMainNew))
        Me.menuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFind = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSystemCalendar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCalcDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettingsDir = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettingsPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintDuplex = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintDuplexOn = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintDuplexOff = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrint_VBK_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintSignVBK = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintSignVBKYes = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintSignVBKNo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintSignVBKConfirm = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintKolontitul = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintGr31VBK = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintGr31VBK_N_KONTR = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintGr31VBK_N_DOPSOGL = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrint_SPD_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintSignSPR_PD = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintSignSPR_PD_Yes = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintSignSPR_PD_No = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintSPD_D_ACCEPT = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrint_SVO_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintSignSPR_VO = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintSignSPR_VO_Yes = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintSignSPR_VO_No = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintSVO_D_ACCEPT = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrint_PS_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintSignPS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintSignPSYes = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintSignPSNo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintGr31PS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintGr31PS_N_KONTR = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintGr31PS_N_DOPSOGL = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrintLOGO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettingsInterface = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFont = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFontNormal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFontBold = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowToolDocuments = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettings4512U = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuApplications = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVK_138 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNSI = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQuery = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuJobs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWndCascade = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWndHorizontal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWndVertical = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuWndCloseAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBank = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBanks = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpolnomB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuResident = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGroups = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuResidents = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpolmonR = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSchet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuZarubezhSchet = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPartners = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPartnerBanks = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator50 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuThirdParty = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDocuments = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDogovor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOplata = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPD = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSprConfirm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSprValOpr = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGraficFiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLogInOut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuF665 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuF664 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu664Report = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu664ExportKLIKO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu664ExportPTKPCD = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu664Details = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu664Compare = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu664TypeLoad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuF402 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu402 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu402ExportKLIKO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu402ExportPTKPCD = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu402ExportExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu402Details = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu402TypeLoad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDatabaseVO = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuListResidents = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListPartners = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListUK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListOplata = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListOplataDop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListOplataAdvance = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListSprConfirm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListPD = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListDoublePD = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListDoubleDT = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUK_CHECK_F2_R62_G3_DATE = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCheckSumPD = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStatOVK = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportDT_1459 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportDT = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportViolations = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSaldoUK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaldoDogovor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuZadolUK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuZadolDogovor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportUK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportDOG = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepAddReports = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAddReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListPS_Excel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListPS_By_Date = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVIOLATIONS_173_19_1_EXCEL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListRecommendations = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInformer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInfOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInfMessages = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInfUpdateInterval = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInf_30m = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInf_1h = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInf_1h30m = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInf_3h = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuWarnViolations = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWarn_173_19_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWarn_168T = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWarn_181_8_8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCheck12MR = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCheckResidents12MR = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCheckDT12M = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuListUKToClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListUKToOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListUKToProlong = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrintLettersAndUved = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu_UvedArrValRUB = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUvedArrValRUB = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUvedArrValRUBLOG = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuTunerUved_RUB = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUVED_ALL_RUB = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUVED_ALLRUB_MAKE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUVED_ALLRUB_LOG = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUVED_ALLRUB_TUNER = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mnu_UvedVAL = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUved_VAL = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUved_VAL_LOG = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuTunerUved_VAL = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUVED_ALL_VAL = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUVED_ALLVAL_MAKE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUVED_ALLVAL_LOG = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUVED_ALLVAL_TUNER = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuLetterSaldo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuLetter_Saldo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuLetter_Saldo_Log = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuTunerLetter_Saldo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuLetterEndPS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuLetter_EndPS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuLetter_EndPS_Log = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuTunerLetter_EndPS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuLetterAllEndPS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuLetter_All_EndPS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuLetter_All_EndPS_Log = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuTunerLetter_All_EndPS = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mnu_UvedVIOLATIONS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUved_VIOLATIONS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUved_VIOLATIONS_LOG = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuTunerUved_VIOLATIONS = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu_UvedNO_VIOLATIONS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUved_NO_VIOLATIONS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUved_NO_VIOLATIONS_LOG = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuTunerUved_NO_VIOLATIONS = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mnu_UvedArrDT = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUved_DT = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUVED_ALLDT_LOG = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUVED_ALLDT_TUNER = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu_UvedArrSTAT = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUved_STAT = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUVED_AllSTAT_LOG = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUVED_AllSTAT_TUNER = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mnu_Uved173_19_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUved_173_19_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUVED_ALL_173_19_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUVED_ALL_173_19_1_TUNER = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu_Uved173_19_1_SROK = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUved_173_19_1_SROK = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUVED_ALL_173_19_1_SROK = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUVED_ALL_173_19_1_SROK_TUNER = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu321P = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSendCB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu4512U = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuESVT = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuESVT_Make = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuESVT_Arj = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuESVT_Journal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuESVT_UV = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuESVT_Kvit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuESVT_Journal_Kvit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuESKR = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuESKR_Make = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuESKR_Arj = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuESKR_Journal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuESKR_UV = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuESKR_Kvit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEKVT = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuECVT_Make = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuECVT_Arj = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEСVT_Journal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuECVT_UV = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuECVT_Kvit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEСVT_Journal_Kvit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEKKR = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuECKR_Make = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuECKR_Arj = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEСKR_Journal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuECKR_UV = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuECKR_Kvit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator42 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPreparation = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVBKContract_s10a = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVBKCredit_s10a = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVBKContract_s8A = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVBKCredit_s8A = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuVBKContract_s102 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVBKCredit_s102 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVBKTransportArch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator41 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuVBKLOG = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator37 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu4498U = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu4498U_Calc = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator36 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu4498U_MakeVBK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu4498U_MakeESPD = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu4498U_MakeES = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator47 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu4498U_ARH_ES_Journal = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu4498U_Settings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu4498U_Types_Violations = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu4498U_Tuner = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator46 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu788P = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu788P_Zapros = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu788P_Zapros_Make = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu788P_Zapros_Arj = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu788P_Zapros_Journal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu788P_Zapros_UV = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu788P_Zapros_Kvit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu788P_ES = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu788P_ES_Make = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu788P_ES_Arj = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu788P_ES_Journal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu788P_ES_UV = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu788P_ES_Kvit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFTS_FNS = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGTD = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuGTD_ES = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuGTD_ARJ = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuGTD_ARJ_JOURNAL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator38 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuFrmGTD_ARJ_KVITOK = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuGTD_KVIT_UNLOAD = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator40 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDT_REPORTfromFTSMnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKDT_REPORTfromFTSMnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSTAT = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSTAT_ES = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSTAT_ARJ = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSTAT_ARJ_JOURNAL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator48 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuFrmSTAT_ARJ_KVITOK = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSTAT_KVIT_UNLOAD = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator49 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSF_REPORTfromFTSMnu_ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKSF_REPORTfromFTSMnu_ = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator43 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu211Pr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu211Pr_ES = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu211Pr_ARJ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu211Pr_ARJ_JOURNAL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator44 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu211Pr_KVITOK = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu172U = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu172U_ES_Make = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu172U_ES_ARJ = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu172U_ES_Journal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu172U_ES_UV = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu172U_ES_Kvit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVK_UVED = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExportToClient = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportFromClient = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAboutVK_UVED = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuService = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPS_to_UK_Convert = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMassPereof = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMassClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMassCloseOpenEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMassSetPrizFix = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMassSetPDInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMassRecommendtoTransfer4512U = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChangeTypeSaveGraficFiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAcceptUK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAcceptUKRequest = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAcceptUKArch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAcceptUKLoad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoadFromFilial = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilialAcceptUK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilialAcceptDogovor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTransferBetweenClients = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuLoad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCSVLoad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCSVLoadResident = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCSVLoadOplata = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCSVLoadSprValOpr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCSVLoadSprConfirm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCSVLoadLogInOut = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCSVLoadTuner = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXMLLoad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWordLoad = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuStreamingPrintVBK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStreamingPrintSPD = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStreamingPrintGraficFiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStreamingPrintVBK_SPD = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator45 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRaspred = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRaspredOplata = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRaspredPD = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator39 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRaspredAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCancelRaspredAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRaspredOtchet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInformation = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAboutNews = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAccountInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContacts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAboutProgram = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolDocuments = New System.Windows.Forms.ToolStrip()
        Me.btnBank = New System.Windows.Forms.ToolStripButton()
        Me.btnResidents = New System.Windows.Forms.ToolStripButton()
        Me.btnSchet = New System.Windows.Forms.ToolStripButton()
        Me.btnInPart = New System.Windows.Forms.ToolStripButton()
        Me.btnInPartBanks = New System.Windows.Forms.ToolStripButton()
        Me.btnDogovor = New System.Windows.Forms.ToolStripButton()
        Me.btnUK = New System.Windows.Forms.ToolStripButton()
        Me.btnOplata = New System.Windows.Forms.ToolStripButton()
        Me.btnVO = New System.Windows.Forms.ToolStripButton()
        Me.btnSVO = New System.Windows.Forms.ToolStripButton()
        Me.btnPD = New System.Windows.Forms.ToolStripButton()
        Me.btnSPD = New System.Windows.Forms.ToolStripButton()
        Me.btnGraficFiles = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnVK = New System.Windows.Forms.ToolStripButton()
        Me.btnVK_138 = New System.Windows.Forms.ToolStripButton()
        Me.btnNSI = New System.Windows.Forms.ToolStripButton()
        Me.btnQuery = New System.Windows.Forms.ToolStripButton()
        Me.btnJOBS = New System.Windows.Forms.ToolStripButton()
        Me.statusMain = New System.Windows.Forms.StatusStrip()
        Me.lbInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbRegNum = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbBankName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbSqlConnection = New System.Windows.Forms.ToolStripStatusLabel()
        Me.toolActions = New System.Windows.Forms.ToolStrip()
        Me.btnAdd = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnEdit = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.btnCopy = New System.Windows.Forms.ToolStripButton()
        Me.btnAuthorization = New System.Windows.Forms.ToolStripButton()
        Me.btnCloseOpen = New System.Windows.Forms.ToolStripButton()
        Me.btnView = New System.Windows.Forms.ToolStripButton()
        Me.btnPrint = New System.Windows.Forms.ToolStripButton()
        Me.btnFind = New System.Windows.Forms.ToolStripButton()
        Me.btnFilter = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.separatorCSV = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCSVLoad = New System.Windows.Forms.ToolStripSplitButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.grbUK = New System.Windows.Forms.GroupBox()
        Me.btnFindUK = New System.Windows.Forms.Button()
        Me.cmbUK = New System.Windows.Forms.ComboBox()
        Me.grbResidents = New System.Windows.Forms.GroupBox()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.cmbGroups = New System.Windows.Forms.ComboBox()
        Me.mnuVK_INFORMER = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuVK_INFORMER_Show = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVK_INF_Messages = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTimerInterval = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVK_INF_30m = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVK_INF_1h = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVK_INF_1h30m = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVK_INF_3h = New System.Windows.Forms.ToolStripMenuItem()
        Me.niVK_INFORMER = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TimerVK_INFORMER = New System.Windows.Forms.Timer(Me.components)
        Me.menuMain.SuspendLayout()
        Me.toolDocuments.SuspendLayout()
        Me.statusMain.SuspendLayout()
        Me.toolActions.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grbUK.SuspendLayout()
        Me.grbResidents.SuspendLayout()
        Me.mnuVK_INFORMER.SuspendLayout()
        Me.SuspendLayout()
        '
        'menuMain
        '
        Me.menuMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.menuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuBank, Me.mnuResident, Me.mnuDocuments, Me.mnuReports, Me.mnuListRecommendations, Me.mnuSendCB, Me.mnuFTS_FNS, Me.mnuVK_UVED, Me.mnuService, Me.mnuInformation})
        Me.menuMain.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.menuMain.Location = New System.Drawing.Point(0, 0)
        Me.menuMain.Name = "menuMain"
        Me.menuMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.menuMain.Size = New System.Drawing.Size(1276, 23)
        Me.menuMain.TabIndex = 0
        Me.menuMain.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFind, Me.ToolStripSeparator17, Me.mnuSystemCalendar, Me.mnuCalcDate, Me.ToolStripSeparator22, Me.mnuSettings, Me.ToolStripSeparator4, Me.mnuApplications, Me.mnuWindow, Me.ToolStripSeparator23, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(48, 19)
        Me.mnuFile.Text = "Файл"
        '
        'mnuFind
        '
        Me.mnuFind.Name = "mnuFind"
        Me.mnuFind.Size = New System.Drawing.Size(186, 22)
        Me.mnuFind.Text = "Поиск документов"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(183, 6)
        '
        'mnuSystemCalendar
        '
        Me.mnuSystemCalendar.Name = "mnuSystemCalendar"
        Me.mnuSystemCalendar.Size = New System.Drawing.Size(186, 22)
        Me.mnuSystemCalendar.Text = "Календарь системы"
        '
        'mnuCalcDate
        '
        Me.mnuCalcDate.Name = "mnuCalcDate"
        Me.mnuCalcDate.Size = New System.Drawing.Size(186, 22)
        Me.mnuCalcDate.Text = "Расчёт дат"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(183, 6)
        '
        'mnuSettings
        '
        Me.mnuSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSettingsDir, Me.mnuSettingsPrint, Me.mnuSettingsInterface, Me.mnuSettings4512U})
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Size = New System.Drawing.Size(186, 22)
        Me.mnuSettings.Text = "Настройка"
        '
        'mnuSettingsDir
        '
        Me.mnuSettingsDir.Name = "mnuSettingsDir"
        Me.mnuSettingsDir.Size = New System.Drawing.Size(224, 22)
        Me.mnuSettingsDir.Text = "Рабочие каталоги"
        '
        'mnuSettingsPrint
        '
        Me.mnuSettingsPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPrintDuplex, Me.MnuPrint_VBK_2, Me.MnuPrint_SPD_2, Me.MnuPrint_SVO_2, Me.MnuPrint_PS_2, Me.MnuPrintLOGO})
        Me.mnuSettingsPrint.Name = "mnuSettingsPrint"
        Me.mnuSettingsPrint.Size = New System.Drawing.Size(224, 22)
        Me.mnuSettingsPrint.Text = "Печать документов"
        '
        'MnuPrintDuplex
        '
        Me.MnuPrintDuplex.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPrintDuplexOn, Me.MnuPrintDuplexOff})
        Me.MnuPrintDuplex.Name = "MnuPrintDuplex"
        Me.MnuPrintDuplex.Size = New System.Drawing.Size(403, 22)
        Me.MnuPrintDuplex.Text = "Двухсторонняя печать"
        '
        'MnuPrintDuplexOn
        '
        Me.MnuPrintDuplexOn.Name = "MnuPrintDuplexOn"
        Me.MnuPrintDuplexOn.Size = New System.Drawing.Size(136, 22)
        Me.MnuPrintDuplexOn.Text = "Включить"
        '
        'MnuPrintDuplexOff
        '
        Me.MnuPrintDuplexOff.Name = "MnuPrintDuplexOff"
        Me.MnuPrintDuplexOff.Size = New System.Drawing.Size(136, 22)
        Me.MnuPrintDuplexOff.Text = "Отключить"
        '
        'MnuPrint_VBK_2
        '
        Me.MnuPrint_VBK_2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPrintSignVBK, Me.MnuPrintKolontitul, Me.MnuPrintGr31VBK})
        Me.MnuPrint_VBK_2.Name = "MnuPrint_VBK_2"
        Me.MnuPrint_VBK_2.Size = New System.Drawing.Size(403, 22)
        Me.MnuPrint_VBK_2.Text = "Печать ВБК"
        '
        'MnuPrintSignVBK
        '
        Me.MnuPrintSignVBK.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPrintSignVBKYes, Me.MnuPrintSignVBKNo, Me.MnuPrintSignVBKConfirm})
        Me.MnuPrintSignVBK.Name = "MnuPrintSignVBK"
        Me.MnuPrintSignVBK.Size = New System.Drawing.Size(246, 22)
        Me.MnuPrintSignVBK.Text = "Печать подписей в ВБК"
        '
        'MnuPrintSignVBKYes
        '
        Me.MnuPrintSignVBKYes.Name = "MnuPrintSignVBKYes"
        Me.MnuPrintSignVBKYes.Size = New System.Drawing.Size(152, 22)
        Me.MnuPrintSignVBKYes.Text = "Печатать "
        '
        'MnuPrintSignVBKNo
        '
        Me.MnuPrintSignVBKNo.Name = "MnuPrintSignVBKNo"
        Me.MnuPrintSignVBKNo.Size = New System.Drawing.Size(152, 22)
        Me.MnuPrintSignVBKNo.Text = "Не печатать"
        '
        'MnuPrintSignVBKConfirm
        '
        Me.MnuPrintSignVBKConfirm.Name = "MnuPrintSignVBKConfirm"
        Me.MnuPrintSignVBKConfirm.Size = New System.Drawing.Size(152, 22)
        Me.MnuPrintSignVBKConfirm.Text = "Подтверждать"
        '
        'MnuPrintKolontitul
        '
        Me.MnuPrintKolontitul.Name = "MnuPrintKolontitul"
        Me.MnuPrintKolontitul.Size = New System.Drawing.Size(246, 22)
        Me.MnuPrintKolontitul.Text = "Печать колонтитула в ВБК"
        '
        'MnuPrintGr31VBK
        '
        Me.MnuPrintGr31VBK.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPrintGr31VBK_N_KONTR, Me.MnuPrintGr31VBK_N_DOPSOGL})
        Me.MnuPrintGr31VBK.Name = "MnuPrintGr31VBK"
        Me.MnuPrintGr31VBK.Size = New System.Drawing.Size(246, 22)
        Me.MnuPrintGr31VBK.Text = "Печать графы 3.1 Раздела I ВБК"
        '
        'MnuPrintGr31VBK_N_KONTR
        '
        Me.MnuPrintGr31VBK_N_KONTR.Name = "MnuPrintGr31VBK_N_KONTR"
        Me.MnuPrintGr31VBK_N_KONTR.Size = New System.Drawing.Size(286, 22)
        Me.MnuPrintGr31VBK_N_KONTR.Text = "Печатать номер Контракта (Договора)"
        '
        'MnuPrintGr31VBK_N_DOPSOGL
        '
        Me.MnuPrintGr31VBK_N_DOPSOGL.Name = "MnuPrintGr31VBK_N_DOPSOGL"
        Me.MnuPrintGr31VBK_N_DOPSOGL.Size = New System.Drawing.Size(286, 22)
        Me.MnuPrintGr31VBK_N_DOPSOGL.Text = "Печатать номер доп.соглашения"
        '
        'MnuPrint_SPD_2
        '
        Me.MnuPrint_SPD_2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPrintSignSPR_PD, Me.MnuPrintSPD_D_ACCEPT})
        Me.MnuPrint_SPD_2.Name = "MnuPrint_SPD_2"
        Me.MnuPrint_SPD_2.Size = New System.Drawing.Size(403, 22)
        Me.MnuPrint_SPD_2.Text = "Печать Справок о подтверждающих документах"
        '
        'MnuPrintSignSPR_PD
        '
        Me.MnuPrintSignSPR_PD.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPrintSignSPR_PD_Yes, Me.MnuPrintSignSPR_PD_No})
        Me.MnuPrintSignSPR_PD.Name = "MnuPrintSignSPR_PD"
        Me.MnuPrintSignSPR_PD.Size = New System.Drawing.Size(412, 22)
        Me.MnuPrintSignSPR_PD.Text = "Печать подписей в Справках о подтверждающих документах"
        '
        'MnuPrintSignSPR_PD_Yes
        '
        Me.MnuPrintSignSPR_PD_Yes.Name = "MnuPrintSignSPR_PD_Yes"
        Me.MnuPrintSignSPR_PD_Yes.Size = New System.Drawing.Size(140, 22)
        Me.MnuPrintSignSPR_PD_Yes.Text = "Печатать"
        '
        'MnuPrintSignSPR_PD_No
        '
        Me.MnuPrintSignSPR_PD_No.Name = "MnuPrintSignSPR_PD_No"
        Me.MnuPrintSignSPR_PD_No.Size = New System.Drawing.Size(140, 22)
        Me.MnuPrintSignSPR_PD_No.Text = "Не печатать"
        '
        'MnuPrintSPD_D_ACCEPT
        '
        Me.MnuPrintSPD_D_ACCEPT.Name = "MnuPrintSPD_D_ACCEPT"
        Me.MnuPrintSPD_D_ACCEPT.Size = New System.Drawing.Size(412, 22)
        Me.MnuPrintSPD_D_ACCEPT.Text = "Печать даты принятия уполномоченным банком"
        '
        'MnuPrint_SVO_2
        '
        Me.MnuPrint_SVO_2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPrintSignSPR_VO, Me.MnuPrintSVO_D_ACCEPT})
        Me.MnuPrint_SVO_2.Name = "MnuPrint_SVO_2"
        Me.MnuPrint_SVO_2.Size = New System.Drawing.Size(403, 22)
        Me.MnuPrint_SVO_2.Text = "Печать Справок о валютных операциях"
        '
        'MnuPrintSignSPR_VO
        '
        Me.MnuPrintSignSPR_VO.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPrintSignSPR_VO_Yes, Me.MnuPrintSignSPR_VO_No})
        Me.MnuPrintSignSPR_VO.Name = "MnuPrintSignSPR_VO"
        Me.MnuPrintSignSPR_VO.Size = New System.Drawing.Size(364, 22)
        Me.MnuPrintSignSPR_VO.Text = "Печать подписей в Справках о валютных операциях"
        '
        'MnuPrintSignSPR_VO_Yes
        '
        Me.MnuPrintSignSPR_VO_Yes.Name = "MnuPrintSignSPR_VO_Yes"
        Me.MnuPrintSignSPR_VO_Yes.Size = New System.Drawing.Size(140, 22)
        Me.MnuPrintSignSPR_VO_Yes.Text = "Печатать"
        '
        'MnuPrintSignSPR_VO_No
        '
        Me.MnuPrintSignSPR_VO_No.Name = "MnuPrintSignSPR_VO_No"
        Me.MnuPrintSignSPR_VO_No.Size = New System.Drawing.Size(140, 22)
        Me.MnuPrintSignSPR_VO_No.Text = "Не печатать"
        '
        'MnuPrintSVO_D_ACCEPT
        '
        Me.MnuPrintSVO_D_ACCEPT.Name = "MnuPrintSVO_D_ACCEPT"
        Me.MnuPrintSVO_D_ACCEPT.Size = New System.Drawing.Size(364, 22)
        Me.MnuPrintSVO_D_ACCEPT.Text = "Печать даты принятия уполномоченным банком"
        '
        'MnuPrint_PS_2
        '
        Me.MnuPrint_PS_2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPrintSignPS, Me.MnuPrintGr31PS})
        Me.MnuPrint_PS_2.Name = "MnuPrint_PS_2"
        Me.MnuPrint_PS_2.Size = New System.Drawing.Size(403, 22)
        Me.MnuPrint_PS_2.Text = "Печать ПС"
        '
        'MnuPrintSignPS
        '
        Me.MnuPrintSignPS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPrintSignPSYes, Me.MnuPrintSignPSNo})
        Me.MnuPrintSignPS.Name = "MnuPrintSignPS"
        Me.MnuPrintSignPS.Size = New System.Drawing.Size(236, 22)
        Me.MnuPrintSignPS.Text = "Печать подписей в ПС"
        '
        'MnuPrintSignPSYes
        '
        Me.MnuPrintSignPSYes.Checked = True
        Me.MnuPrintSignPSYes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MnuPrintSignPSYes.Name = "MnuPrintSignPSYes"
        Me.MnuPrintSignPSYes.Size = New System.Drawing.Size(140, 22)
        Me.MnuPrintSignPSYes.Text = "Печатать "
        '
        'MnuPrintSignPSNo
        '
        Me.MnuPrintSignPSNo.Name = "MnuPrintSignPSNo"
        Me.MnuPrintSignPSNo.Size = New System.Drawing.Size(140, 22)
        Me.MnuPrintSignPSNo.Text = "Не печатать"
        '
        'MnuPrintGr31PS
        '
        Me.MnuPrintGr31PS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPrintGr31PS_N_KONTR, Me.MnuPrintGr31PS_N_DOPSOGL})
        Me.MnuPrintGr31PS.Name = "MnuPrintGr31PS"
        Me.MnuPrintGr31PS.Size = New System.Drawing.Size(236, 22)
        Me.MnuPrintGr31PS.Text = "Печать графы 1 Раздела 3 ПС"
        '
        'MnuPrintGr31PS_N_KONTR
        '
        Me.MnuPrintGr31PS_N_KONTR.Name = "MnuPrintGr31PS_N_KONTR"
        Me.MnuPrintGr31PS_N_KONTR.Size = New System.Drawing.Size(286, 22)
        Me.MnuPrintGr31PS_N_KONTR.Text = "Печатать номер Контракта (Договора)"
        '
        'MnuPrintGr31PS_N_DOPSOGL
        '
        Me.MnuPrintGr31PS_N_DOPSOGL.Name = "MnuPrintGr31PS_N_DOPSOGL"
        Me.MnuPrintGr31PS_N_DOPSOGL.Size = New System.Drawing.Size(286, 22)
        Me.MnuPrintGr31PS_N_DOPSOGL.Text = "Печатать номер доп.соглашения"
        '
        'MnuPrintLOGO
        '
        Me.MnuPrintLOGO.Name = "MnuPrintLOGO"
        Me.MnuPrintLOGO.Size = New System.Drawing.Size(403, 22)
        Me.MnuPrintLOGO.Text = "Печать логотипа Банка и штампа электронного документа "
        '
        'mnuSettingsInterface
        '
        Me.mnuSettingsInterface.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFont, Me.mnuShowToolDocuments})
        Me.mnuSettingsInterface.Name = "mnuSettingsInterface"
        Me.mnuSettingsInterface.Size = New System.Drawing.Size(224, 22)
        Me.mnuSettingsInterface.Text = "Интерфейс"
        '
        'mnuFont
        '
        Me.mnuFont.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFontNormal, Me.mnuFontBold})
        Me.mnuFont.Name = "mnuFont"
        Me.mnuFont.Size = New System.Drawing.Size(312, 22)
        Me.mnuFont.Text = "Шрифт текста наименований полей"
        '
        'mnuFontNormal
        '
        Me.mnuFontNormal.Name = "mnuFontNormal"
        Me.mnuFontNormal.Size = New System.Drawing.Size(129, 22)
        Me.mnuFontNormal.Text = "Обычный"
        '
        'mnuFontBold
        '
        Me.mnuFontBold.Name = "mnuFontBold"
        Me.mnuFontBold.Size = New System.Drawing.Size(129, 22)
        Me.mnuFontBold.Text = "Жирный"
        '
        'mnuShowToolDocuments
        '
        Me.mnuShowToolDocuments.Checked = True
        Me.mnuShowToolDocuments.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuShowToolDocuments.Name = "mnuShowToolDocuments"
        Me.mnuShowToolDocuments.ShortcutKeyDisplayString = "       Ctrl+D"
        Me.mnuShowToolDocuments.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuShowToolDocuments.Size = New System.Drawing.Size(312, 22)
        Me.mnuShowToolDocuments.Text = "Показывать панель документов"
        Me.mnuShowToolDocuments.Visible = False
        '
        'mnuSettings4512U
        '
        Me.mnuSettings4512U.Name = "mnuSettings4512U"
        Me.mnuSettings4512U.Size = New System.Drawing.Size(224, 22)
        Me.mnuSettings4512U.Text = "Расширение файла с УКЭП"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(183, 6)
        '
        'mnuApplications
        '
        Me.mnuApplications.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuVK, Me.mnuVK_138, Me.mnuNSI, Me.mnuQuery, Me.mnuJobs})
        Me.mnuApplications.Name = "mnuApplications"
        Me.mnuApplications.Size = New System.Drawing.Size(186, 22)
        Me.mnuApplications.Text = "Приложения АСВКБ"
        '
        'mnuVK
        '
        Me.mnuVK.Name = "mnuVK"
        Me.mnuVK.Size = New System.Drawing.Size(363, 22)
        Me.mnuVK.Text = "Валютный контроль"
        '
        'mnuVK_138
        '
        Me.mnuVK_138.Enabled = False
        Me.mnuVK_138.Name = "mnuVK_138"
        Me.mnuVK_138.Size = New System.Drawing.Size(363, 22)
        Me.mnuVK_138.Text = "Валютный контроль (138-И)"
        Me.mnuVK_138.Visible = False
        '
        'mnuNSI
        '
        Me.mnuNSI.Name = "mnuNSI"
        Me.mnuNSI.Size = New System.Drawing.Size(363, 22)
        Me.mnuNSI.Text = "Нормативно-справочная информация"
        '
        'mnuQuery
        '
        Me.mnuQuery.Name = "mnuQuery"
        Me.mnuQuery.Size = New System.Drawing.Size(363, 22)
        Me.mnuQuery.Text = "Генератор запросов"
        '
        'mnuJobs
        '
        Me.mnuJobs.Name = "mnuJobs"
        Me.mnuJobs.Size = New System.Drawing.Size(363, 22)
        Me.mnuJobs.Text = "Настройка заданий для выполнения по расписанию"
        '
        'mnuWindow
        '
        Me.mnuWindow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWndCascade, Me.mnuWndHorizontal, Me.mnuWndVertical, Me.ToolStripSeparator5, Me.mnuWndCloseAll})
        Me.mnuWindow.Name = "mnuWindow"
        Me.mnuWindow.Size = New System.Drawing.Size(186, 22)
        Me.mnuWindow.Text = "Окно"
        '
        'mnuWndCascade
        '
        Me.mnuWndCascade.Name = "mnuWndCascade"
        Me.mnuWndCascade.Size = New System.Drawing.Size(170, 22)
        Me.mnuWndCascade.Text = "Каскадом"
        '
        'mnuWndHorizontal
        '
        Me.mnuWndHorizontal.Name = "mnuWndHorizontal"
        Me.mnuWndHorizontal.Size = New System.Drawing.Size(170, 22)
        Me.mnuWndHorizontal.Text = "Горизонтально"
        '
        'mnuWndVertical
        '
        Me.mnuWndVertical.Name = "mnuWndVertical"
        Me.mnuWndVertical.Size = New System.Drawing.Size(170, 22)
        Me.mnuWndVertical.Text = "Вертикально"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(167, 6)
        '
        'mnuWndCloseAll
        '
        Me.mnuWndCloseAll.Name = "mnuWndCloseAll"
        Me.mnuWndCloseAll.Size = New System.Drawing.Size(170, 22)
        Me.mnuWndCloseAll.Text = "Закрыть все окна"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(183, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuExit.Size = New System.Drawing.Size(186, 22)
        Me.mnuExit.Text = "Выход"
        '
        'mnuBank
        '
        Me.mnuBank.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBanks, Me.mnuUpolnomB})
        Me.mnuBank.Name = "mnuBank"
        Me.mnuBank.Size = New System.Drawing.Size(45, 19)
        Me.mnuBank.Text = "Банк"
        '
        'mnuBanks
        '
        Me.mnuBanks.Name = "mnuBanks"
        Me.mnuBanks.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.LButton) _
                    Or System.Windows.Forms.Keys.Back), System.Windows.Forms.Keys)
        Me.mnuBanks.Size = New System.Drawing.Size(239, 22)
        Me.mnuBanks.Text = "Банк и филиалы"
        '
        'mnuUpolnomB
        '
        Me.mnuUpolnomB.Name = "mnuUpolnomB"
        Me.mnuUpolnomB.Size = New System.Drawing.Size(239, 22)
        Me.mnuUpolnomB.Text = "Уполномоченные лица Банка"
        '
        'mnuResident
        '
        Me.mnuResident.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGroups, Me.mnuResidents, Me.mnuUpolmonR, Me.ToolStripSeparator19, Me.mnuSchet, Me.mnuZarubezhSchet, Me.ToolStripSeparator18, Me.mnuPartners, Me.mnuPartnerBanks, Me.ToolStripSeparator50, Me.mnuThirdParty})
        Me.mnuResident.Name = "mnuResident"
        Me.mnuResident.Size = New System.Drawing.Size(102, 19)
        Me.mnuResident.Text = "Клиенты Банка"
        '
        'mnuGroups
        '
        Me.mnuGroups.Name = "mnuGroups"
        Me.mnuGroups.Size = New System.Drawing.Size(254, 22)
        Me.mnuGroups.Text = "Группы Клиентов Банка"
        '
        'mnuResidents
        '
        Me.mnuResidents.Name = "mnuResidents"
        Me.mnuResidents.Size = New System.Drawing.Size(254, 22)
        Me.mnuResidents.Text = "Клиенты Банка"
        '
        'mnuUpolmonR
        '
        Me.mnuUpolmonR.Name = "mnuUpolmonR"
        Me.mnuUpolmonR.Size = New System.Drawing.Size(254, 22)
        Me.mnuUpolmonR.Text = "Уполномоченные лица"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(251, 6)
        '
        'mnuSchet
        '
        Me.mnuSchet.Name = "mnuSchet"
        Me.mnuSchet.Size = New System.Drawing.Size(254, 22)
        Me.mnuSchet.Text = "Счета в Уполномоченном Банке"
        '
        'mnuZarubezhSchet
        '
        Me.mnuZarubezhSchet.Name = "mnuZarubezhSchet"
        Me.mnuZarubezhSchet.Size = New System.Drawing.Size(254, 22)
        Me.mnuZarubezhSchet.Text = "Счета в Банках-нерезидентах"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(251, 6)
        '
        'mnuPartners
        '
        Me.mnuPartners.Name = "mnuPartners"
        Me.mnuPartners.Size = New System.Drawing.Size(254, 22)
        Me.mnuPartners.Text = "Контрагенты"
        '
        'mnuPartnerBanks
        '
        Me.mnuPartnerBanks.Name = "mnuPartnerBanks"
        Me.mnuPartnerBanks.Size = New System.Drawing.Size(254, 22)
        Me.mnuPartnerBanks.Text = "Банки Контрагентов"
        '
        'ToolStripSeparator50
        '
        Me.ToolStripSeparator50.Name = "ToolStripSeparator50"
        Me.ToolStripSeparator50.Size = New System.Drawing.Size(251, 6)
        '
        'mnuThirdParty
        '
        Me.mnuThirdParty.Name = "mnuThirdParty"
        Me.mnuThirdParty.Size = New System.Drawing.Size(254, 22)
        Me.mnuThirdParty.Text = "Третьи лица"
        '
        'mnuDocuments
        '
        Me.mnuDocuments.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDogovor, Me.mnuUK, Me.mnuOplata, Me.ToolStripSeparator20, Me.mnuPD, Me.mnuSprConfirm, Me.mnuVO, Me.mnuSprValOpr, Me.ToolStripSeparator3, Me.mnuGraficFiles, Me.mnuLogInOut})
        Me.mnuDocuments.Name = "mnuDocuments"
        Me.mnuDocuments.Size = New System.Drawing.Size(82, 19)
        Me.mnuDocuments.Text = "Документы"
        '
        'mnuDogovor
        '
        Me.mnuDogovor.Name = "mnuDogovor"
        Me.mnuDogovor.Size = New System.Drawing.Size(392, 22)
        Me.mnuDogovor.Text = "Контракты (договоры)"
        '
        'mnuUK
        '
        Me.mnuUK.Name = "mnuUK"
        Me.mnuUK.Size = New System.Drawing.Size(392, 22)
        Me.mnuUK.Text = "Учтённые контракты (договоры) и Паспорта сделок"
        '
        'mnuOplata
        '
        Me.mnuOplata.Name = "mnuOplata"
        Me.mnuOplata.Size = New System.Drawing.Size(392, 22)
        Me.mnuOplata.Text = "Платежи"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(389, 6)
        '
        'mnuPD
        '
        Me.mnuPD.Name = "mnuPD"
        Me.mnuPD.Size = New System.Drawing.Size(392, 22)
        Me.mnuPD.Text = "Подтверждающие документы"
        '
        'mnuSprConfirm
        '
        Me.mnuSprConfirm.Name = "mnuSprConfirm"
        Me.mnuSprConfirm.Size = New System.Drawing.Size(392, 22)
        Me.mnuSprConfirm.Text = "Справки о подтверждающих документах"
        '
        'mnuVO
        '
        Me.mnuVO.Name = "mnuVO"
        Me.mnuVO.Size = New System.Drawing.Size(392, 22)
        Me.mnuVO.Text = "Валютные операции"
        '
        'mnuSprValOpr
        '
        Me.mnuSprValOpr.Name = "mnuSprValOpr"
        Me.mnuSprValOpr.Size = New System.Drawing.Size(392, 22)
        Me.mnuSprValOpr.Text = "Справки о валютных операциях"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(389, 6)
        '
        'mnuGraficFiles
        '
        Me.mnuGraficFiles.Name = "mnuGraficFiles"
        Me.mnuGraficFiles.Size = New System.Drawing.Size(392, 22)
        Me.mnuGraficFiles.Text = "Электронные копии документов"
        '
        'mnuLogInOut
        '
        Me.mnuLogInOut.Name = "mnuLogInOut"
        Me.mnuLogInOut.Size = New System.Drawing.Size(392, 22)
        Me.mnuLogInOut.Text = "Журнал регистрации входящих и исходящих документов"
        '
        'mnuReports
        '
        Me.mnuReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuF665, Me.mnuF664, Me.mnuF402, Me.mnuDatabaseVO, Me.ToolStripSeparator21, Me.mnuListResidents, Me.mnuListPartners, Me.mnuListUK, Me.mnuListOplata, Me.mnuListOplataDop, Me.mnuListOplataAdvance, Me.mnuListSprConfirm, Me.mnuListPD, Me.mnuListDoublePD, Me.mnuListDoubleDT, Me.mnuUK_CHECK_F2_R62_G3_DATE, Me.mnuCheckSumPD, Me.mnuStatOVK, Me.ToolStripSeparator13, Me.mnuReportDT_1459, Me.mnuReportDT, Me.ToolStripSeparator24, Me.mnuReportViolations, Me.ToolStripSeparator25, Me.mnuSaldoUK, Me.mnuSaldoDogovor, Me.ToolStripMenuItem1, Me.mnuZadolUK, Me.mnuZadolDogovor, Me.ToolStripSeparator26, Me.mnuReportUK, Me.mnuReportDOG, Me.sepAddReports, Me.mnuAddReports})
        Me.mnuReports.Name = "mnuReports"
        Me.mnuReports.Size = New System.Drawing.Size(60, 19)
        Me.mnuReports.Text = "Отчёты"
        '
        'mnuF665
        '
        Me.mnuF665.Name = "mnuF665"
        Me.mnuF665.Size = New System.Drawing.Size(684, 22)
        Me.mnuF665.Text = "Форма 0409665"
        '
        'mnuF664
        '
        Me.mnuF664.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu664Report, Me.mnu664ExportKLIKO, Me.mnu664ExportPTKPCD, Me.mnu664Details, Me.mnu664Compare, Me.mnu664TypeLoad})
        Me.mnuF664.Name = "mnuF664"
        Me.mnuF664.Size = New System.Drawing.Size(684, 22)
        Me.mnuF664.Text = "Форма 0409664"
        '
        'mnu664Report
        '
        Me.mnu664Report.Name = "mnu664Report"
        Me.mnu664Report.Size = New System.Drawing.Size(653, 22)
        Me.mnu664Report.Text = "Отчёт по форме 0409664"
        '
        'mnu664ExportKLIKO
        '
        Me.mnu664ExportKLIKO.Name = "mnu664ExportKLIKO"
        Me.mnu664ExportKLIKO.Size = New System.Drawing.Size(653, 22)
        Me.mnu664ExportKLIKO.Text = "Экспорт информации в программу подготовки отчётности KLIKO"
        '
        'mnu664ExportPTKPCD
        '
        Me.mnu664ExportPTKPCD.Name = "mnu664ExportPTKPCD"
        Me.mnu664ExportPTKPCD.Size = New System.Drawing.Size(653, 22)
        Me.mnu664ExportPTKPCD.Text = "Экспорт информации в программно-технологический комплекс подготовки и сбора данны" & _
            "х (ПТК ПСД)"
        '
        'mnu664Details
        '
        Me.mnu664Details.Name = "mnu664Details"
        Me.mnu664Details.Size = New System.Drawing.Size(653, 22)
        Me.mnu664Details.Text = "Подробности расчёта"
        '
        'mnu664Compare
        '
        Me.mnu664Compare.Name = "mnu664Compare"
        Me.mnu664Compare.Size = New System.Drawing.Size(653, 22)
        Me.mnu664Compare.Text = "Выявление предыдущих отчётных периодов, в которых произошли изменения"
        '
        'mnu664TypeLoad
        '
        Me.mnu664TypeLoad.Name = "mnu664TypeLoad"
        Me.mnu664TypeLoad.Size = New System.Drawing.Size(653, 22)
        Me.mnu664TypeLoad.Text = "Выбор источников информации для отчёта по форме 0409664"
        '
        'mnuF402
        '
        Me.mnuF402.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu402, Me.mnu402ExportKLIKO, Me.mnu402ExportPTKPCD, Me.mnu402ExportExcel, Me.mnu402Details, Me.mnu402TypeLoad})
        Me.mnuF402.Name = "mnuF402"
        Me.mnuF402.Size = New System.Drawing.Size(684, 22)
        Me.mnuF402.Text = "Форма 0409402"
        '
        'mnu402
        '
        Me.mnu402.Name = "mnu402"
        Me.mnu402.Size = New System.Drawing.Size(653, 22)
        Me.mnu402.Text = "Отчёт по форме 0409402"
        '
        'mnu402ExportKLIKO
        '
        Me.mnu402ExportKLIKO.Name = "mnu402ExportKLIKO"
        Me.mnu402ExportKLIKO.Size = New System.Drawing.Size(653, 22)
        Me.mnu402ExportKLIKO.Text = "Экспорт информации в программу подготовки отчётности KLIKO"
        '
        'mnu402ExportPTKPCD
        '
        Me.mnu402ExportPTKPCD.Name = "mnu402ExportPTKPCD"
        Me.mnu402ExportPTKPCD.Size = New System.Drawing.Size(653, 22)
        Me.mnu402ExportPTKPCD.Text = "Экспорт информации в программно-технологический комплекс подготовки и сбора данны" & _
            "х (ПТК ПСД)"
        '
        'mnu402ExportExcel
        '
        Me.mnu402ExportExcel.Name = "mnu402ExportExcel"
        Me.mnu402ExportExcel.Size = New System.Drawing.Size(653, 22)
        Me.mnu402ExportExcel.Text = "Экспорт информации в MS Excel "
        '
        'mnu402Details
        '
        Me.mnu402Details.Name = "mnu402Details"
        Me.mnu402Details.Size = New System.Drawing.Size(653, 22)
        Me.mnu402Details.Text = "Подробности расчёта"
        '
        'mnu402TypeLoad
        '
        Me.mnu402TypeLoad.Name = "mnu402TypeLoad"
        Me.mnu402TypeLoad.Size = New System.Drawing.Size(653, 22)
        Me.mnu402TypeLoad.Text = "Выбор источников информации для отчёта по форме 0409402"
        '
        'mnuDatabaseVO
        '
        Me.mnuDatabaseVO.Name = "mnuDatabaseVO"
        Me.mnuDatabaseVO.Size = New System.Drawing.Size(684, 22)
        Me.mnuDatabaseVO.Text = "База данных по валютным операциям"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(681, 6)
        '
        'mnuListResidents
        '
        Me.mnuListResidents.Name = "mnuListResidents"
        Me.mnuListResidents.Size = New System.Drawing.Size(684, 22)
        Me.mnuListResidents.Text = "Список Клиентов Банка"
        '
        'mnuListPartners
        '
        Me.mnuListPartners.Name = "mnuListPartners"
        Me.mnuListPartners.Size = New System.Drawing.Size(684, 22)
        Me.mnuListPartners.Text = "Список Контрагентов"
        '
        'mnuListUK
        '
        Me.mnuListUK.Name = "mnuListUK"
        Me.mnuListUK.Size = New System.Drawing.Size(684, 22)
        Me.mnuListUK.Text = "Список учтённых контрактов (договоров) и паспортов сделок"
        '
        'mnuListOplata
        '
        Me.mnuListOplata.Name = "mnuListOplata"
        Me.mnuListOplata.Size = New System.Drawing.Size(684, 22)
        Me.mnuListOplata.Text = "Список платежей"
        '
        'mnuListOplataDop
        '
        Me.mnuListOplataDop.Name = "mnuListOplataDop"
        Me.mnuListOplataDop.Size = New System.Drawing.Size(684, 22)
        Me.mnuListOplataDop.Text = "Список платежей (дополнительная форма)"
        '
        'mnuListOplataAdvance
        '
        Me.mnuListOplataAdvance.Name = "mnuListOplataAdvance"
        Me.mnuListOplataAdvance.Size = New System.Drawing.Size(684, 22)
        Me.mnuListOplataAdvance.Text = "Список авансовых платежей (импорт товаров, импорт услуг)"
        '
        'mnuListSprConfirm
        '
        Me.mnuListSprConfirm.Name = "mnuListSprConfirm"
        Me.mnuListSprConfirm.Size = New System.Drawing.Size(684, 22)
        Me.mnuListSprConfirm.Text = "Список справок о подтверждающих документах"
        '
        'mnuListPD
        '
        Me.mnuListPD.Name = "mnuListPD"
        Me.mnuListPD.Size = New System.Drawing.Size(684, 22)
        Me.mnuListPD.Text = "Список подтверждающих документов"
        '
        'mnuListDoublePD
        '
        Me.mnuListDoublePD.Name = "mnuListDoublePD"
        Me.mnuListDoublePD.Size = New System.Drawing.Size(684, 22)
        Me.mnuListDoublePD.Text = "Список подтверждающих документов, введённых более одного раза"
        '
        'mnuListDoubleDT
        '
        Me.mnuListDoubleDT.Name = "mnuListDoubleDT"
        Me.mnuListDoubleDT.Size = New System.Drawing.Size(684, 22)
        Me.mnuListDoubleDT.Text = "Список деклараций на товары, введённых более одного раза"
        '
        'mnuUK_CHECK_F2_R62_G3_DATE
        '
        Me.mnuUK_CHECK_F2_R62_G3_DATE.Name = "mnuUK_CHECK_F2_R62_G3_DATE"
        Me.mnuUK_CHECK_F2_R62_G3_DATE.Size = New System.Drawing.Size(684, 22)
        Me.mnuUK_CHECK_F2_R62_G3_DATE.Text = "Список учтённых договоров, по которым дата начальной задолженности превышает дату" & _
            " постановки на учёт"
        '
        'mnuCheckSumPD
        '
        Me.mnuCheckSumPD.Name = "mnuCheckSumPD"
        Me.mnuCheckSumPD.Size = New System.Drawing.Size(684, 22)
        Me.mnuCheckSumPD.Text = "Cписок учтённых контрактов, по которым сумма ПД, отражаемых в ВБК, превышает сумм" & _
            "у контракта"
        '
        'mnuStatOVK
        '
        Me.mnuStatOVK.Name = "mnuStatOVK"
        Me.mnuStatOVK.Size = New System.Drawing.Size(684, 22)
        Me.mnuStatOVK.Text = "Статистика работы ОВК"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(681, 6)
        '
        'mnuReportDT_1459
        '
        Me.mnuReportDT_1459.Name = "mnuReportDT_1459"
        Me.mnuReportDT_1459.Size = New System.Drawing.Size(684, 22)
        Me.mnuReportDT_1459.Text = "Список зарегистрированных таможенными органами деклараций на товары (1459-П)"
        '
        'mnuReportDT
        '
        Me.mnuReportDT.Name = "mnuReportDT"
        Me.mnuReportDT.Size = New System.Drawing.Size(684, 22)
        Me.mnuReportDT.Text = "Список принятых из ФТС России электронных сообщений с информацией о декларациях на" & _
            " товары"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(681, 6)
        '
        'mnuReportViolations
        '
        Me.mnuReportViolations.Name = "mnuReportViolations"
        Me.mnuReportViolations.Size = New System.Drawing.Size(684, 22)
        Me.mnuReportViolations.Text = "Нарушения актов Валютного Законодательства"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(681, 6)
        '
        'mnuSaldoUK
        '
        Me.mnuSaldoUK.Name = "mnuSaldoUK"
        Me.mnuSaldoUK.Size = New System.Drawing.Size(684, 22)
        Me.mnuSaldoUK.Text = "Сальдо расчётов по учтённым контрактам"
        '
        'mnuSaldoDogovor
        '
        Me.mnuSaldoDogovor.Name = "mnuSaldoDogovor"
        Me.mnuSaldoDogovor.Size = New System.Drawing.Size(684, 22)
        Me.mnuSaldoDogovor.Text = "Сальдо расчётов по контрактам"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(681, 6)
        '
        'mnuZadolUK
        '
        Me.mnuZadolUK.Name = "mnuZadolUK"
        Me.mnuZadolUK.Size = New System.Drawing.Size(684, 22)
        Me.mnuZadolUK.Text = "Задолженность по основному долгу по учтённым договорам"
        '
        'mnuZadolDogovor
        '
        Me.mnuZadolDogovor.Name = "mnuZadolDogovor"
        Me.mnuZadolDogovor.Size = New System.Drawing.Size(684, 22)
        Me.mnuZadolDogovor.Text = "Задолженность по основному долгу по договорам"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(681, 6)
        '
        'mnuReportUK
        '
        Me.mnuReportUK.Name = "mnuReportUK"
        Me.mnuReportUK.Size = New System.Drawing.Size(684, 22)
        Me.mnuReportUK.Text = "Основная информация по учтённому контракту (договору)"
        '
        'mnuReportDOG
        '
        Me.mnuReportDOG.Name = "mnuReportDOG"
        Me.mnuReportDOG.Size = New System.Drawing.Size(684, 22)
        Me.mnuReportDOG.Text = "Основная информация по неучтённому контракту (договору)"
        '
        'sepAddReports
        '
        Me.sepAddReports.Name = "sepAddReports"
        Me.sepAddReports.Size = New System.Drawing.Size(681, 6)
        '
        'mnuAddReports
        '
        Me.mnuAddReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuListPS_Excel, Me.mnuListPS_By_Date, Me.mnuVIOLATIONS_173_19_1_EXCEL})
        Me.mnuAddReports.Name = "mnuAddReports"
        Me.mnuAddReports.ShowShortcutKeys = False
        Me.mnuAddReports.Size = New System.Drawing.Size(684, 22)
        Me.mnuAddReports.Text = "Дополнительные отчёты"
        '
        'mnuListPS_Excel
        '
        Me.mnuListPS_Excel.Name = "mnuListPS_Excel"
        Me.mnuListPS_Excel.Size = New System.Drawing.Size(500, 22)
        Me.mnuListPS_Excel.Text = "Список УК"
        '
        'mnuListPS_By_Date
        '
        Me.mnuListPS_By_Date.Name = "mnuListPS_By_Date"
        Me.mnuListPS_By_Date.Size = New System.Drawing.Size(500, 22)
        Me.mnuListPS_By_Date.Text = "УК на дату"
        '
        'mnuVIOLATIONS_173_19_1_EXCEL
        '
        Me.mnuVIOLATIONS_173_19_1_EXCEL.Name = "mnuVIOLATIONS_173_19_1_EXCEL"
        Me.mnuVIOLATIONS_173_19_1_EXCEL.Size = New System.Drawing.Size(500, 22)
        Me.mnuVIOLATIONS_173_19_1_EXCEL.Text = "Информация по УК с нарушениями ВЗ по 173-ФЗ ст. 19 ч. 1 п. 1-2 и ст. 24 ч. 4"
        '
        'mnuListRecommendations
        '
        Me.mnuListRecommendations.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInformer, Me.ToolStripSeparator15, Me.mnuWarnViolations, Me.mnuCheck12MR, Me.ToolStripSeparator29, Me.mnuListUKToClose, Me.mnuListUKToOpen, Me.mnuListUKToProlong, Me.ToolStripSeparator28, Me.mnuPrintLettersAndUved, Me.mnu321P})
        Me.mnuListRecommendations.Name = "mnuListRecommendations"
        Me.mnuListRecommendations.Size = New System.Drawing.Size(82, 19)
        Me.mnuListRecommendations.Text = "Список дел"
        '
        'mnuInformer
        '
        Me.mnuInformer.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInfOpen, Me.mnuInfMessages, Me.mnuInfUpdateInterval})
        Me.mnuInformer.Name = "mnuInformer"
        Me.mnuInformer.Size = New System.Drawing.Size(703, 22)
        Me.mnuInformer.Text = "Информер валютного контроля"
        '
        'mnuInfOpen
        '
        Me.mnuInfOpen.Name = "mnuInfOpen"
        Me.mnuInfOpen.Size = New System.Drawing.Size(313, 22)
        Me.mnuInfOpen.Text = "Открыть Информер валютного контроля"
        '
        'mnuInfMessages
        '
        Me.mnuInfMessages.Name = "mnuInfMessages"
        Me.mnuInfMessages.Size = New System.Drawing.Size(313, 22)
        Me.mnuInfMessages.Text = "Перечень информационных сообщений"
        '
        'mnuInfUpdateInterval
        '
        Me.mnuInfUpdateInterval.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInf_30m, Me.mnuInf_1h, Me.mnuInf_1h30m, Me.mnuInf_3h})
        Me.mnuInfUpdateInterval.Name = "mnuInfUpdateInterval"
        Me.mnuInfUpdateInterval.Size = New System.Drawing.Size(313, 22)
        Me.mnuInfUpdateInterval.Text = "Интервал обновления результатов анализа"
        '
        'mnuInf_30m
        '
        Me.mnuInf_30m.Name = "mnuInf_30m"
        Me.mnuInf_30m.Size = New System.Drawing.Size(154, 22)
        Me.mnuInf_30m.Text = "30 минут"
        '
        'mnuInf_1h
        '
        Me.mnuInf_1h.Name = "mnuInf_1h"
        Me.mnuInf_1h.Size = New System.Drawing.Size(154, 22)
        Me.mnuInf_1h.Text = "1 час"
        '
        'mnuInf_1h30m
        '
        Me.mnuInf_1h30m.Name = "mnuInf_1h30m"
        Me.mnuInf_1h30m.Size = New System.Drawing.Size(154, 22)
        Me.mnuInf_1h30m.Text = "1 час 30 минут"
        '
        'mnuInf_3h
        '
        Me.mnuInf_3h.Name = "mnuInf_3h"
        Me.mnuInf_3h.Size = New System.Drawing.Size(154, 22)
        Me.mnuInf_3h.Text = "3 часа"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(700, 6)
        '
        'mnuWarnViolations
        '
        Me.mnuWarnViolations.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWarn_173_19_1, Me.mnuWarn_168T, Me.mnuWarn_181_8_8})
        Me.mnuWarnViolations.Name = "mnuWarnViolations"
        Me.mnuWarnViolations.Size = New System.Drawing.Size(703, 22)
        Me.mnuWarnViolations.Text = "Предупреждение нарушений"
        '
        'mnuWarn_173_19_1
        '
        Me.mnuWarn_173_19_1.Name = "mnuWarn_173_19_1"
        Me.mnuWarn_173_19_1.Size = New System.Drawing.Size(440, 22)
        Me.mnuWarn_173_19_1.Text = "Федеральный закон № 173-ФЗ статья 19 часть 1 и статья 24 часть 4"
        '
        'mnuWarn_168T
        '
        Me.mnuWarn_168T.Name = "mnuWarn_168T"
        Me.mnuWarn_168T.Size = New System.Drawing.Size(440, 22)
        Me.mnuWarn_168T.Text = "Письма Банка России № 168-Т и № 014-12-1/4609"
        '
        'mnuWarn_181_8_8
        '
        Me.mnuWarn_181_8_8.Name = "mnuWarn_181_8_8"
        Me.mnuWarn_181_8_8.Size = New System.Drawing.Size(440, 22)
        Me.mnuWarn_181_8_8.Text = "Пункт 8.8 Инструкции Банка России № 181-И"
        '
        'mnuCheck12MR
        '
        Me.mnuCheck12MR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCheckResidents12MR, Me.mnuCheckDT12M})
        Me.mnuCheck12MR.Name = "mnuCheck12MR"
        Me.mnuCheck12MR.Size = New System.Drawing.Size(703, 22)
        Me.mnuCheck12MR.Text = "Контроль по 12-МР"
        '
        'mnuCheckResidents12MR
        '
        Me.mnuCheckResidents12MR.Name = "mnuCheckResidents12MR"
        Me.mnuCheckResidents12MR.Size = New System.Drawing.Size(395, 22)
        Me.mnuCheckResidents12MR.Text = "Список Клиентов Банка под особым контролем по 12-МР"
        '
        'mnuCheckDT12M
        '
        Me.mnuCheckDT12M.Name = "mnuCheckDT12M"
        Me.mnuCheckDT12M.Size = New System.Drawing.Size(395, 22)
        Me.mnuCheckDT12M.Text = "Список ДТ с завышенной стоимостью ввозимых товаров"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(700, 6)
        '
        'mnuListUKToClose
        '
        Me.mnuListUKToClose.Name = "mnuListUKToClose"
        Me.mnuListUKToClose.Size = New System.Drawing.Size(703, 22)
        Me.mnuListUKToClose.Text = "Список контрактов (договоров), рекомендуемых к снятию с учёта"
        '
        'mnuListUKToOpen
        '
        Me.mnuListUKToOpen.Name = "mnuListUKToOpen"
        Me.mnuListUKToOpen.Size = New System.Drawing.Size(703, 22)
        Me.mnuListUKToOpen.Text = "Список контрактов (договоров), рекомендуемых к постановке на учёт"
        '
        'mnuListUKToProlong
        '
        Me.mnuListUKToProlong.Name = "mnuListUKToProlong"
        Me.mnuListUKToProlong.Size = New System.Drawing.Size(703, 22)
        Me.mnuListUKToProlong.Text = "Контроль продления даты завершения исполнения обязательств у УК с признаком автом" & _
            "атической пролонгации"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(700, 6)
        '
        'mnuPrintLettersAndUved
        '
        Me.mnuPrintLettersAndUved.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mnu_UvedArrValRUB, Me.MnuUVED_ALL_RUB, Me.ToolStripSeparator12, Me.Mnu_UvedVAL, Me.MnuUVED_ALL_VAL, Me.ToolStripSeparator27, Me.MnuLetterSaldo, Me.ToolStripSeparator30, Me.MnuLetterEndPS, Me.MnuLetterAllEndPS, Me.ToolStripSeparator31, Me.Mnu_UvedVIOLATIONS, Me.Mnu_UvedNO_VIOLATIONS, Me.ToolStripSeparator33, Me.Mnu_UvedArrDT, Me.Mnu_UvedArrSTAT, Me.ToolStripSeparator34, Me.Mnu_Uved173_19_1, Me.Mnu_Uved173_19_1_SROK})
        Me.mnuPrintLettersAndUved.Name = "mnuPrintLettersAndUved"
        Me.mnuPrintLettersAndUved.Size = New System.Drawing.Size(703, 22)
        Me.mnuPrintLettersAndUved.Text = "Формирование писем и уведомлений"
        '
        'Mnu_UvedArrValRUB
        '
        Me.Mnu_UvedArrValRUB.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuUvedArrValRUB, Me.MnuUvedArrValRUBLOG, Me.MnuTunerUved_RUB})
        Me.Mnu_UvedArrValRUB.Name = "Mnu_UvedArrValRUB"
        Me.Mnu_UvedArrValRUB.Size = New System.Drawing.Size(458, 22)
        Me.Mnu_UvedArrValRUB.Text = "Уведомления о поступлении валюты РФ"
        '
        'MnuUvedArrValRUB
        '
        Me.MnuUvedArrValRUB.Name = "MnuUvedArrValRUB"
        Me.MnuUvedArrValRUB.Size = New System.Drawing.Size(286, 22)
        Me.MnuUvedArrValRUB.Text = "Формирование уведомлений"
        '
        'MnuUvedArrValRUBLOG
        '
        Me.MnuUvedArrValRUBLOG.Name = "MnuUvedArrValRUBLOG"
        Me.MnuUvedArrValRUBLOG.Size = New System.Drawing.Size(286, 22)
        Me.MnuUvedArrValRUBLOG.Text = "Журнал формирования уведомлений "
        '
        'MnuTunerUved_RUB
        '
        Me.MnuTunerUved_RUB.Name = "MnuTunerUved_RUB"
        Me.MnuTunerUved_RUB.Size = New System.Drawing.Size(286, 22)
        Me.MnuTunerUved_RUB.Text = "Настройка имени файла уведомления"
        '
        'MnuUVED_ALL_RUB
        '
        Me.MnuUVED_ALL_RUB.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuUVED_ALLRUB_MAKE, Me.MnuUVED_ALLRUB_LOG, Me.MnuUVED_ALLRUB_TUNER})
        Me.MnuUVED_ALL_RUB.Name = "MnuUVED_ALL_RUB"
        Me.MnuUVED_ALL_RUB.Size = New System.Drawing.Size(458, 22)
        Me.MnuUVED_ALL_RUB.Text = "Уведомления о поступлениях валюты РФ"
        '
        'MnuUVED_ALLRUB_MAKE
        '
        Me.MnuUVED_ALLRUB_MAKE.Name = "MnuUVED_ALLRUB_MAKE"
        Me.MnuUVED_ALLRUB_MAKE.Size = New System.Drawing.Size(286, 22)
        Me.MnuUVED_ALLRUB_MAKE.Text = "Формирование уведомлений"
        '
        'MnuUVED_ALLRUB_LOG
        '
        Me.MnuUVED_ALLRUB_LOG.Name = "MnuUVED_ALLRUB_LOG"
        Me.MnuUVED_ALLRUB_LOG.Size = New System.Drawing.Size(286, 22)
        Me.MnuUVED_ALLRUB_LOG.Text = "Журнал формирования уведомлений"
        '
        'MnuUVED_ALLRUB_TUNER
        '
        Me.MnuUVED_ALLRUB_TUNER.Name = "MnuUVED_ALLRUB_TUNER"
        Me.MnuUVED_ALLRUB_TUNER.Size = New System.Drawing.Size(286, 22)
        Me.MnuUVED_ALLRUB_TUNER.Text = "Настройка имени файла уведомления"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(455, 6)
        '
        'Mnu_UvedVAL
        '
        Me.Mnu_UvedVAL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuUved_VAL, Me.MnuUved_VAL_LOG, Me.MnuTunerUved_VAL})
        Me.Mnu_UvedVAL.Name = "Mnu_UvedVAL"
        Me.Mnu_UvedVAL.Size = New System.Drawing.Size(458, 22)
        Me.Mnu_UvedVAL.Text = "Уведомления о поступлении иностранной валюты"
        '
        'MnuUved_VAL
        '
        Me.MnuUved_VAL.Name = "MnuUved_VAL"
        Me.MnuUved_VAL.Size = New System.Drawing.Size(286, 22)
        Me.MnuUved_VAL.Text = "Формирование уведомлений"
        '
        'MnuUved_VAL_LOG
        '
        Me.MnuUved_VAL_LOG.Name = "MnuUved_VAL_LOG"
        Me.MnuUved_VAL_LOG.Size = New System.Drawing.Size(286, 22)
        Me.MnuUved_VAL_LOG.Text = "Журнал формирования уведомлений"
        '
        'MnuTunerUved_VAL
        '
        Me.MnuTunerUved_VAL.Name = "MnuTunerUved_VAL"
        Me.MnuTunerUved_VAL.Size = New System.Drawing.Size(286, 22)
        Me.MnuTunerUved_VAL.Text = "Настройка имени файла уведомления"
        '
        'MnuUVED_ALL_VAL
        '
        Me.MnuUVED_ALL_VAL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuUVED_ALLVAL_MAKE, Me.MnuUVED_ALLVAL_LOG, Me.MnuUVED_ALLVAL_TUNER})
        Me.MnuUVED_ALL_VAL.Name = "MnuUVED_ALL_VAL"
        Me.MnuUVED_ALL_VAL.Size = New System.Drawing.Size(458, 22)
        Me.MnuUVED_ALL_VAL.Text = "Уведомления о поступлениях иностранной валюты"
        '
        'MnuUVED_ALLVAL_MAKE
        '
        Me.MnuUVED_ALLVAL_MAKE.Name = "MnuUVED_ALLVAL_MAKE"
        Me.MnuUVED_ALLVAL_MAKE.Size = New System.Drawing.Size(286, 22)
        Me.MnuUVED_ALLVAL_MAKE.Text = "Формирование уведомлений"
        '
        'MnuUVED_ALLVAL_LOG
        '
        Me.MnuUVED_ALLVAL_LOG.Name = "MnuUVED_ALLVAL_LOG"
        Me.MnuUVED_ALLVAL_LOG.Size = New System.Drawing.Size(286, 22)
        Me.MnuUVED_ALLVAL_LOG.Text = "Журнал формирования уведомлений"
        '
        'MnuUVED_ALLVAL_TUNER
        '
        Me.MnuUVED_ALLVAL_TUNER.Name = "MnuUVED_ALLVAL_TUNER"
        Me.MnuUVED_ALLVAL_TUNER.Size = New System.Drawing.Size(286, 22)
        Me.MnuUVED_ALLVAL_TUNER.Text = "Настройка имени файла уведомления"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(455, 6)
        '
        'MnuLetterSaldo
        '
        Me.MnuLetterSaldo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuLetter_Saldo, Me.MnuLetter_Saldo_Log, Me.MnuTunerLetter_Saldo})
        Me.MnuLetterSaldo.Name = "MnuLetterSaldo"
        Me.MnuLetterSaldo.Size = New System.Drawing.Size(458, 22)
        Me.MnuLetterSaldo.Text = "Письма с сальдо по УК"
        '
        'MnuLetter_Saldo
        '
        Me.MnuLetter_Saldo.Name = "MnuLetter_Saldo"
        Me.MnuLetter_Saldo.Size = New System.Drawing.Size(254, 22)
        Me.MnuLetter_Saldo.Text = "Формирование писем"
        '
        'MnuLetter_Saldo_Log
        '
        Me.MnuLetter_Saldo_Log.Name = "MnuLetter_Saldo_Log"
        Me.MnuLetter_Saldo_Log.Size = New System.Drawing.Size(254, 22)
        Me.MnuLetter_Saldo_Log.Text = "Журнал формирования писем"
        '
        'MnuTunerLetter_Saldo
        '
        Me.MnuTunerLetter_Saldo.Name = "MnuTunerLetter_Saldo"
        Me.MnuTunerLetter_Saldo.Size = New System.Drawing.Size(254, 22)
        Me.MnuTunerLetter_Saldo.Text = "Настройка имени файла письма"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(455, 6)
        '
        'MnuLetterEndPS
        '
        Me.MnuLetterEndPS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuLetter_EndPS, Me.MnuLetter_EndPS_Log, Me.MnuTunerLetter_EndPS})
        Me.MnuLetterEndPS.Name = "MnuLetterEndPS"
        Me.MnuLetterEndPS.Size = New System.Drawing.Size(458, 22)
        Me.MnuLetterEndPS.Text = "Письма с информацией об истекшем УК"
        '
        'MnuLetter_EndPS
        '
        Me.MnuLetter_EndPS.Name = "MnuLetter_EndPS"
        Me.MnuLetter_EndPS.Size = New System.Drawing.Size(254, 22)
        Me.MnuLetter_EndPS.Text = "Формирование писем"
        '
        'MnuLetter_EndPS_Log
        '
        Me.MnuLetter_EndPS_Log.Name = "MnuLetter_EndPS_Log"
        Me.MnuLetter_EndPS_Log.Size = New System.Drawing.Size(254, 22)
        Me.MnuLetter_EndPS_Log.Text = "Журнал формирования писем"
        '
        'MnuTunerLetter_EndPS
        '
        Me.MnuTunerLetter_EndPS.Name = "MnuTunerLetter_EndPS"
        Me.MnuTunerLetter_EndPS.Size = New System.Drawing.Size(254, 22)
        Me.MnuTunerLetter_EndPS.Text = "Настройка имени файла письма"
        '
        'MnuLetterAllEndPS
        '
        Me.MnuLetterAllEndPS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuLetter_All_EndPS, Me.MnuLetter_All_EndPS_Log, Me.MnuTunerLetter_All_EndPS})
        Me.MnuLetterAllEndPS.Name = "MnuLetterAllEndPS"
        Me.MnuLetterAllEndPS.Size = New System.Drawing.Size(458, 22)
        Me.MnuLetterAllEndPS.Text = "Письма с информацией об истекших УК"
        '
        'MnuLetter_All_EndPS
        '
        Me.MnuLetter_All_EndPS.Name = "MnuLetter_All_EndPS"
        Me.MnuLetter_All_EndPS.Size = New System.Drawing.Size(254, 22)
        Me.MnuLetter_All_EndPS.Text = "Формирование писем"
        '
        'MnuLetter_All_EndPS_Log
        '
        Me.MnuLetter_All_EndPS_Log.Name = "MnuLetter_All_EndPS_Log"
        Me.MnuLetter_All_EndPS_Log.Size = New System.Drawing.Size(254, 22)
        Me.MnuLetter_All_EndPS_Log.Text = "Журнал формирования писем"
        '
        'MnuTunerLetter_All_EndPS
        '
        Me.MnuTunerLetter_All_EndPS.Name = "MnuTunerLetter_All_EndPS"
        Me.MnuTunerLetter_All_EndPS.Size = New System.Drawing.Size(254, 22)
        Me.MnuTunerLetter_All_EndPS.Text = "Настройка имени файла письма"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(455, 6)
        '
        'Mnu_UvedVIOLATIONS
        '
        Me.Mnu_UvedVIOLATIONS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuUved_VIOLATIONS, Me.MnuUved_VIOLATIONS_LOG, Me.MnuTunerUved_VIOLATIONS})
        Me.Mnu_UvedVIOLATIONS.Name = "Mnu_UvedVIOLATIONS"
        Me.Mnu_UvedVIOLATIONS.Size = New System.Drawing.Size(458, 22)
        Me.Mnu_UvedVIOLATIONS.Text = "Уведомления о выявленных нарушениях"
        '
        'MnuUved_VIOLATIONS
        '
        Me.MnuUved_VIOLATIONS.Name = "MnuUved_VIOLATIONS"
        Me.MnuUved_VIOLATIONS.Size = New System.Drawing.Size(286, 22)
        Me.MnuUved_VIOLATIONS.Text = "Формирование уведомлений"
        '
        'MnuUved_VIOLATIONS_LOG
        '
        Me.MnuUved_VIOLATIONS_LOG.Name = "MnuUved_VIOLATIONS_LOG"
        Me.MnuUved_VIOLATIONS_LOG.Size = New System.Drawing.Size(286, 22)
        Me.MnuUved_VIOLATIONS_LOG.Text = "Журнал формирования уведомлений"
        '
        'MnuTunerUved_VIOLATIONS
        '
        Me.MnuTunerUved_VIOLATIONS.Name = "MnuTunerUved_VIOLATIONS"
        Me.MnuTunerUved_VIOLATIONS.Size = New System.Drawing.Size(286, 22)
        Me.MnuTunerUved_VIOLATIONS.Text = "Настройка имени файла уведомления"
        '
        'Mnu_UvedNO_VIOLATIONS
        '
        Me.Mnu_UvedNO_VIOLATIONS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuUved_NO_VIOLATIONS, Me.MnuUved_NO_VIOLATIONS_LOG, Me.MnuTunerUved_NO_VIOLATIONS})
        Me.Mnu_UvedNO_VIOLATIONS.Name = "Mnu_UvedNO_VIOLATIONS"
        Me.Mnu_UvedNO_VIOLATIONS.Size = New System.Drawing.Size(458, 22)
        Me.Mnu_UvedNO_VIOLATIONS.Text = "Уведомления об отсутствии нарушений"
        '
        'MnuUved_NO_VIOLATIONS
        '
        Me.MnuUved_NO_VIOLATIONS.Name = "MnuUved_NO_VIOLATIONS"
        Me.MnuUved_NO_VIOLATIONS.Size = New System.Drawing.Size(286, 22)
        Me.MnuUved_NO_VIOLATIONS.Text = "Формирование уведомлений"
        '
        'MnuUved_NO_VIOLATIONS_LOG
        '
        Me.MnuUved_NO_VIOLATIONS_LOG.Name = "MnuUved_NO_VIOLATIONS_LOG"
        Me.MnuUved_NO_VIOLATIONS_LOG.Size = New System.Drawing.Size(286, 22)
        Me.MnuUved_NO_VIOLATIONS_LOG.Text = "Журнал формирования уведомлений"
        '
        'MnuTunerUved_NO_VIOLATIONS
        '
        Me.MnuTunerUved_NO_VIOLATIONS.Name = "MnuTunerUved_NO_VIOLATIONS"
        Me.MnuTunerUved_NO_VIOLATIONS.Size = New System.Drawing.Size(286, 22)
        Me.MnuTunerUved_NO_VIOLATIONS.Text = "Настройка имени файла уведомления"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(455, 6)
        '
        'Mnu_UvedArrDT
        '
        Me.Mnu_UvedArrDT.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuUved_DT, Me.MnuUVED_ALLDT_LOG, Me.MnuUVED_ALLDT_TUNER})
        Me.Mnu_UvedArrDT.Name = "Mnu_UvedArrDT"
        Me.Mnu_UvedArrDT.Size = New System.Drawing.Size(458, 22)
        Me.Mnu_UvedArrDT.Text = "Уведомления о ДТ, поступивших из ФТС России"
        '
        'MnuUved_DT
        '
        Me.MnuUved_DT.Name = "MnuUved_DT"
        Me.MnuUved_DT.Size = New System.Drawing.Size(286, 22)
        Me.MnuUved_DT.Text = "Формирование уведомлений"
        '
        'MnuUVED_ALLDT_LOG
        '
        Me.MnuUVED_ALLDT_LOG.Name = "MnuUVED_ALLDT_LOG"
        Me.MnuUVED_ALLDT_LOG.Size = New System.Drawing.Size(286, 22)
        Me.MnuUVED_ALLDT_LOG.Text = "Журнал формирования уведомлений"
        '
        'MnuUVED_ALLDT_TUNER
        '
        Me.MnuUVED_ALLDT_TUNER.Name = "MnuUVED_ALLDT_TUNER"
        Me.MnuUVED_ALLDT_TUNER.Size = New System.Drawing.Size(286, 22)
        Me.MnuUVED_ALLDT_TUNER.Text = "Настройка имени файла уведомления"
        '
        'Mnu_UvedArrSTAT
        '
        Me.Mnu_UvedArrSTAT.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuUved_STAT, Me.MnuUVED_AllSTAT_LOG, Me.MnuUVED_AllSTAT_TUNER})
        Me.Mnu_UvedArrSTAT.Enabled = False
        Me.Mnu_UvedArrSTAT.Name = "Mnu_UvedArrSTAT"
        Me.Mnu_UvedArrSTAT.Size = New System.Drawing.Size(458, 22)
        Me.Mnu_UvedArrSTAT.Text = "Уведомления о статистических формах, поступивших из ФТС России"
        Me.Mnu_UvedArrSTAT.Visible = False
        '
        'MnuUved_STAT
        '
        Me.MnuUved_STAT.Name = "MnuUved_STAT"
        Me.MnuUved_STAT.Size = New System.Drawing.Size(286, 22)
        Me.MnuUved_STAT.Text = "Формирование уведомлений"
        '
        'MnuUVED_AllSTAT_LOG
        '
        Me.MnuUVED_AllSTAT_LOG.Name = "MnuUVED_AllSTAT_LOG"
        Me.MnuUVED_AllSTAT_LOG.Size = New System.Drawing.Size(286, 22)
        Me.MnuUVED_AllSTAT_LOG.Text = "Журнал формирования уведомлений"
        '
        'MnuUVED_AllSTAT_TUNER
        '
        Me.MnuUVED_AllSTAT_TUNER.Name = "MnuUVED_AllSTAT_TUNER"
        Me.MnuUVED_AllSTAT_TUNER.Size = New System.Drawing.Size(286, 22)
        Me.MnuUVED_AllSTAT_TUNER.Text = "Настройка имени файла уведомления"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(455, 6)
        '
        'Mnu_Uved173_19_1
        '
        Me.Mnu_Uved173_19_1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuUved_173_19_1, Me.MnuUVED_ALL_173_19_1, Me.MnuUVED_ALL_173_19_1_TUNER})
        Me.Mnu_Uved173_19_1.Name = "Mnu_Uved173_19_1"
        Me.Mnu_Uved173_19_1.Size = New System.Drawing.Size(458, 22)
        Me.Mnu_Uved173_19_1.Text = "Уведомления о скором наступлении ожидаемых сроков"
        '
        'MnuUved_173_19_1
        '
        Me.MnuUved_173_19_1.Name = "MnuUved_173_19_1"
        Me.MnuUved_173_19_1.Size = New System.Drawing.Size(286, 22)
        Me.MnuUved_173_19_1.Text = "Формирование уведомлений"
        '
        'MnuUVED_ALL_173_19_1
        '
        Me.MnuUVED_ALL_173_19_1.Name = "MnuUVED_ALL_173_19_1"
        Me.MnuUVED_ALL_173_19_1.Size = New System.Drawing.Size(286, 22)
        Me.MnuUVED_ALL_173_19_1.Text = "Журнал формирования уведомлений"
        '
        'MnuUVED_ALL_173_19_1_TUNER
        '
        Me.MnuUVED_ALL_173_19_1_TUNER.Name = "MnuUVED_ALL_173_19_1_TUNER"
        Me.MnuUVED_ALL_173_19_1_TUNER.Size = New System.Drawing.Size(286, 22)
        Me.MnuUVED_ALL_173_19_1_TUNER.Text = "Настройка имени файла уведомления"
        '
        'Mnu_Uved173_19_1_SROK
        '
        Me.Mnu_Uved173_19_1_SROK.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuUved_173_19_1_SROK, Me.MnuUVED_ALL_173_19_1_SROK, Me.MnuUVED_ALL_173_19_1_SROK_TUNER})
        Me.Mnu_Uved173_19_1_SROK.Name = "Mnu_Uved173_19_1_SROK"
        Me.Mnu_Uved173_19_1_SROK.Size = New System.Drawing.Size(458, 22)
        Me.Mnu_Uved173_19_1_SROK.Text = "Уведомления о наступивших ожидаемых сроках"
        '
        'MnuUved_173_19_1_SROK
        '
        Me.MnuUved_173_19_1_SROK.Name = "MnuUved_173_19_1_SROK"
        Me.MnuUved_173_19_1_SROK.Size = New System.Drawing.Size(286, 22)
        Me.MnuUved_173_19_1_SROK.Text = "Формирование уведомлений"
        '
        'MnuUVED_ALL_173_19_1_SROK
        '
        Me.MnuUVED_ALL_173_19_1_SROK.Name = "MnuUVED_ALL_173_19_1_SROK"
        Me.MnuUVED_ALL_173_19_1_SROK.Size = New System.Drawing.Size(286, 22)
        Me.MnuUVED_ALL_173_19_1_SROK.Text = "Журнал формирования уведомлений"
        '
        'MnuUVED_ALL_173_19_1_SROK_TUNER
        '
        Me.MnuUVED_ALL_173_19_1_SROK_TUNER.Name = "MnuUVED_ALL_173_19_1_SROK_TUNER"
        Me.MnuUVED_ALL_173_19_1_SROK_TUNER.Size = New System.Drawing.Size(286, 22)
        Me.MnuUVED_ALL_173_19_1_SROK_TUNER.Text = "Настройка имени файла уведомления"
        '
        'mnu321P
        '
        Me.mnu321P.Name = "mnu321P"
        Me.mnu321P.Size = New System.Drawing.Size(703, 22)
        Me.mnu321P.Text = "Мониторинг информации для выявления сомнительных операций"
        '
        'mnuSendCB
        '
        Me.mnuSendCB.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu4512U, Me.ToolStripSeparator42, Me.mnuPreparation, Me.ToolStripSeparator37, Me.mnu4498U, Me.ToolStripSeparator46, Me.mnu788P})
        Me.mnuSendCB.Name = "mnuSendCB"
        Me.mnuSendCB.Size = New System.Drawing.Size(219, 19)
        Me.mnuSendCB.Text = "Передача информации в ЦБ России"
        '
        'mnu4512U
        '
        Me.mnu4512U.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuESVT, Me.mnuESKR, Me.mnuEKVT, Me.mnuEKKR})
        Me.mnu4512U.Name = "mnu4512U"
        Me.mnu4512U.Size = New System.Drawing.Size(285, 22)
        Me.mnu4512U.Text = "4512-У "
        '
        'mnuESVT
        '
        Me.mnuESVT.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuESVT_Make, Me.mnuESVT_Arj, Me.mnuESVT_Journal, Me.mnuESVT_UV, Me.mnuESVT_Kvit, Me.mnuESVT_Journal_Kvit})
        Me.mnuESVT.Name = "mnuESVT"
        Me.mnuESVT.Size = New System.Drawing.Size(103, 22)
        Me.mnuESVT.Text = "ЭСВТ"
        '
        'mnuESVT_Make
        '
        Me.mnuESVT_Make.Name = "mnuESVT_Make"
        Me.mnuESVT_Make.Size = New System.Drawing.Size(523, 22)
        Me.mnuESVT_Make.Text = "Формирование электронных сообщений по УК"
        '
        'mnuESVT_Arj
        '
        Me.mnuESVT_Arj.Name = "mnuESVT_Arj"
        Me.mnuESVT_Arj.Size = New System.Drawing.Size(523, 22)
        Me.mnuESVT_Arj.Text = "Формирование архивных файлов с электронными сообщениями"
        '
        'mnuESVT_Journal
        '
        Me.mnuESVT_Journal.Name = "mnuESVT_Journal"
        Me.mnuESVT_Journal.Size = New System.Drawing.Size(523, 22)
        Me.mnuESVT_Journal.Text = "Журнал регистрации архивных файлов "
        '
        'mnuESVT_UV
        '
        Me.mnuESVT_UV.Name = "mnuESVT_UV"
        Me.mnuESVT_UV.Size = New System.Drawing.Size(523, 22)
        Me.mnuESVT_UV.Text = "Приём уведомлений о принятии (непринятии) архивных файлов"
        '
        'mnuESVT_Kvit
        '
        Me.mnuESVT_Kvit.Name = "mnuESVT_Kvit"
        Me.mnuESVT_Kvit.Size = New System.Drawing.Size(523, 22)
        Me.mnuESVT_Kvit.Text = "Приём квитанций о принятии (непринятии) ЭСВТ и квитанций о получении ЭСВТ"
        '
        'mnuESVT_Journal_Kvit
        '
        Me.mnuESVT_Journal_Kvit.Name = "mnuESVT_Journal_Kvit"
        Me.mnuESVT_Journal_Kvit.Size = New System.Drawing.Size(523, 22)
        Me.mnuESVT_Journal_Kvit.Text = "Журнал регистрации квитанций о получении ЭСВТ"
        '
        'mnuESKR
        '
        Me.mnuESKR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuESKR_Make, Me.mnuESKR_Arj, Me.mnuESKR_Journal, Me.mnuESKR_UV, Me.mnuESKR_Kvit})
        Me.mnuESKR.Name = "mnuESKR"
        Me.mnuESKR.Size = New System.Drawing.Size(103, 22)
        Me.mnuESKR.Text = "ЭСКР"
        '
        'mnuESKR_Make
        '
        Me.mnuESKR_Make.Name = "mnuESKR_Make"
        Me.mnuESKR_Make.Size = New System.Drawing.Size(439, 22)
        Me.mnuESKR_Make.Text = "Формирование электронных сообщений по УК"
        '
        'mnuESKR_Arj
        '
        Me.mnuESKR_Arj.Name = "mnuESKR_Arj"
        Me.mnuESKR_Arj.Size = New System.Drawing.Size(439, 22)
        Me.mnuESKR_Arj.Text = "Формирование архивных файлов с электронными сообщениями"
        '
        'mnuESKR_Journal
        '
        Me.mnuESKR_Journal.Name = "mnuESKR_Journal"
        Me.mnuESKR_Journal.Size = New System.Drawing.Size(439, 22)
        Me.mnuESKR_Journal.Text = "Журнал регистрации архивных файлов "
        '
        'mnuESKR_UV
        '
        Me.mnuESKR_UV.Name = "mnuESKR_UV"
        Me.mnuESKR_UV.Size = New System.Drawing.Size(439, 22)
        Me.mnuESKR_UV.Text = "Приём уведомлений о принятии (непринятии) архивных файлов"
        '
        'mnuESKR_Kvit
        '
        Me.mnuESKR_Kvit.Name = "mnuESKR_Kvit"
        Me.mnuESKR_Kvit.Size = New System.Drawing.Size(439, 22)
        Me.mnuESKR_Kvit.Text = "Приём квитанций о принятии (непринятии) ЭСКР"
        '
        'mnuEKVT
        '
        Me.mnuEKVT.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuECVT_Make, Me.mnuECVT_Arj, Me.mnuEСVT_Journal, Me.mnuECVT_UV, Me.mnuECVT_Kvit, Me.mnuEСVT_Journal_Kvit})
        Me.mnuEKVT.Name = "mnuEKVT"
        Me.mnuEKVT.Size = New System.Drawing.Size(103, 22)
        Me.mnuEKVT.Text = "ЭКВТ"
        '
        'mnuECVT_Make
        '
        Me.mnuECVT_Make.Name = "mnuECVT_Make"
        Me.mnuECVT_Make.Size = New System.Drawing.Size(521, 22)
        Me.mnuECVT_Make.Text = "Формирование электронных сообщений c копиями документов по УК"
        '
        'mnuECVT_Arj
        '
        Me.mnuECVT_Arj.Name = "mnuECVT_Arj"
        Me.mnuECVT_Arj.Size = New System.Drawing.Size(521, 22)
        Me.mnuECVT_Arj.Text = "Формирование архивных файлов с электронными сообщениями"
        '
        'mnuEСVT_Journal
        '
        Me.mnuEСVT_Journal.Name = "mnuEСVT_Journal"
        Me.mnuEСVT_Journal.Size = New System.Drawing.Size(521, 22)
        Me.mnuEСVT_Journal.Text = "Журнал регистрации архивных файлов "
        '
        'mnuECVT_UV
        '
        Me.mnuECVT_UV.Name = "mnuECVT_UV"
        Me.mnuECVT_UV.Size = New System.Drawing.Size(521, 22)
        Me.mnuECVT_UV.Text = "Приём уведомлений о принятии (непринятии) архивных файлов"
        '
        'mnuECVT_Kvit
        '
        Me.mnuECVT_Kvit.Name = "mnuECVT_Kvit"
        Me.mnuECVT_Kvit.Size = New System.Drawing.Size(521, 22)
        Me.mnuECVT_Kvit.Text = "Приём квитанций о принятии (непринятии) ЭКВТ и квитанций о получении ЭКВТ"
        '
        'mnuEСVT_Journal_Kvit
        '
        Me.mnuEСVT_Journal_Kvit.Name = "mnuEСVT_Journal_Kvit"
        Me.mnuEСVT_Journal_Kvit.Size = New System.Drawing.Size(521, 22)
        Me.mnuEСVT_Journal_Kvit.Text = "Журнал регистрации квитанций о получении ЭКВТ"
        '
        'mnuEKKR
        '
        Me.mnuEKKR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuECKR_Make, Me.mnuECKR_Arj, Me.mnuEСKR_Journal, Me.mnuECKR_UV, Me.mnuECKR_Kvit})
        Me.mnuEKKR.Name = "mnuEKKR"
        Me.mnuEKKR.Size = New System.Drawing.Size(103, 22)
        Me.mnuEKKR.Text = "ЭККР"
        '
        'mnuECKR_Make
        '
        Me.mnuECKR_Make.Name = "mnuECKR_Make"
        Me.mnuECKR_Make.Size = New System.Drawing.Size(466, 22)
        Me.mnuECKR_Make.Text = "Формирование электронных сообщений c копиями документов по УК"
        '
        'mnuECKR_Arj
        '
        Me.mnuECKR_Arj.Name = "mnuECKR_Arj"
        Me.mnuECKR_Arj.Size = New System.Drawing.Size(466, 22)
        Me.mnuECKR_Arj.Text = "Формирование архивных файлов с электронными сообщениями"
        '
        'mnuEСKR_Journal
        '
        Me.mnuEСKR_Journal.Name = "mnuEСKR_Journal"
        Me.mnuEСKR_Journal.Size = New System.Drawing.Size(466, 22)
        Me.mnuEСKR_Journal.Text = "Журнал регистрации архивных файлов "
        '
        'mnuECKR_UV
        '
        Me.mnuECKR_UV.Name = "mnuECKR_UV"
        Me.mnuECKR_UV.Size = New System.Drawing.Size(466, 22)
        Me.mnuECKR_UV.Text = "Приём уведомлений о принятии (непринятии) архивных файлов"
        '
        'mnuECKR_Kvit
        '
        Me.mnuECKR_Kvit.Name = "mnuECKR_Kvit"
        Me.mnuECKR_Kvit.Size = New System.Drawing.Size(466, 22)
        Me.mnuECKR_Kvit.Text = "Приём квитанций о принятии (непринятии) ЭККР"
        '
        'ToolStripSeparator42
        '
        Me.ToolStripSeparator42.Name = "ToolStripSeparator42"
        Me.ToolStripSeparator42.Size = New System.Drawing.Size(282, 6)
        '
        'mnuPreparation
        '
        Me.mnuPreparation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuVBKContract_s10a, Me.mnuVBKCredit_s10a, Me.mnuVBKContract_s8A, Me.mnuVBKCredit_s8A, Me.ToolStripSeparator35, Me.mnuVBKContract_s102, Me.mnuVBKCredit_s102, Me.mnuVBKTransportArch, Me.ToolStripSeparator41, Me.mnuVBKLOG})
        Me.mnuPreparation.Name = "mnuPreparation"
        Me.mnuPreparation.Size = New System.Drawing.Size(285, 22)
        Me.mnuPreparation.Text = "6406-У (Приложение 2, строки 13, 141)"
        '
        'mnuVBKContract_s10a
        '
        Me.mnuVBKContract_s10a.Name = "mnuVBKContract_s10a"
        Me.mnuVBKContract_s10a.Size = New System.Drawing.Size(599, 22)
        Me.mnuVBKContract_s10a.Text = "Ведомости банковского контроля (контракты) (Приложение 2 к 6406-У, строка 13)"
        '
        'mnuVBKCredit_s10a
        '
        Me.mnuVBKCredit_s10a.Name = "mnuVBKCredit_s10a"
        Me.mnuVBKCredit_s10a.Size = New System.Drawing.Size(599, 22)
        Me.mnuVBKCredit_s10a.Text = "Ведомости банковского контроля (кредитные договоры) (Приложение 2 к 6406-У, строк" & _
            "а 13)"
        '
        'mnuVBKContract_s8A
        '
        Me.mnuVBKContract_s8A.Enabled = False
        Me.mnuVBKContract_s8A.Name = "mnuVBKContract_s8A"
        Me.mnuVBKContract_s8A.Size = New System.Drawing.Size(599, 22)
        Me.mnuVBKContract_s8A.Text = "Ведомости банковского контроля (контракты) (Приложение 2 к 4927-У, пункт 14)"
        Me.mnuVBKContract_s8A.Visible = False
        '
        'mnuVBKCredit_s8A
        '
        Me.mnuVBKCredit_s8A.Enabled = False
        Me.mnuVBKCredit_s8A.Name = "mnuVBKCredit_s8A"
        Me.mnuVBKCredit_s8A.Size = New System.Drawing.Size(599, 22)
        Me.mnuVBKCredit_s8A.Text = "Ведомости банковского контроля (кредитные договоры) (Приложение 2 к 4927-У, пункт " & _
            "14)"
        Me.mnuVBKCredit_s8A.Visible = False
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(596, 6)
        '
        'mnuVBKContract_s102
        '
        Me.mnuVBKContract_s102.Name = "mnuVBKContract_s102"
        Me.mnuVBKContract_s102.Size = New System.Drawing.Size(599, 22)
        Me.mnuVBKContract_s102.Text = "Ведомости банковского контроля (контракты) (Приложение 2 к 6406-У, строка 141)"
        '
        'mnuVBKCredit_s102
        '
        Me.mnuVBKCredit_s102.Name = "mnuVBKCredit_s102"
        Me.mnuVBKCredit_s102.Size = New System.Drawing.Size(599, 22)
        Me.mnuVBKCredit_s102.Text = "Ведомости банковского контроля (кредитные договоры) (Приложение 2 к 6406-У, строк" & _
            "а 141)"
        '
        'mnuVBKTransportArch
        '
        Me.mnuVBKTransportArch.Enabled = False
        Me.mnuVBKTransportArch.Name = "mnuVBKTransportArch"
        Me.mnuVBKTransportArch.Size = New System.Drawing.Size(599, 22)
        Me.mnuVBKTransportArch.Text = "Формирование транспортного файла (Приложение 2 к 4927-У, строка 124)"
        Me.mnuVBKTransportArch.Visible = False
        '
        'ToolStripSeparator41
        '
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Size = New System.Drawing.Size(596, 6)
        '
        'mnuVBKLOG
        '
        Me.mnuVBKLOG.Name = "mnuVBKLOG"
        Me.mnuVBKLOG.Size = New System.Drawing.Size(599, 22)
        Me.mnuVBKLOG.Text = "Журнал регистрации ВБК, переданных в ЦБ РФ в рамках строк 13 и 141 Приложения 2 к " & _
            "6406-У"
        '
        'ToolStripSeparator37
        '
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Size = New System.Drawing.Size(282, 6)
        '
        'mnu4498U
        '
        Me.mnu4498U.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu4498U_Calc, Me.ToolStripSeparator36, Me.mnu4498U_MakeVBK, Me.mnu4498U_MakeESPD, Me.Mnu4498U_MakeES, Me.ToolStripSeparator47, Me.mnu4498U_ARH_ES_Journal, Me.ToolStripSeparator32, Me.mnu4498U_Settings})
        Me.mnu4498U.Name = "mnu4498U"
        Me.mnu4498U.Size = New System.Drawing.Size(285, 22)
        Me.mnu4498U.Text = "4498-У"
        '
        'mnu4498U_Calc
        '
        Me.mnu4498U_Calc.Name = "mnu4498U_Calc"
        Me.mnu4498U_Calc.Size = New System.Drawing.Size(314, 22)
        Me.mnu4498U_Calc.Text = "Выявление нарушений"
        '
        'ToolStripSeparator36
        '
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        Me.ToolStripSeparator36.Size = New System.Drawing.Size(311, 6)
        '
        'mnu4498U_MakeVBK
        '
        Me.mnu4498U_MakeVBK.Name = "mnu4498U_MakeVBK"
        Me.mnu4498U_MakeVBK.Size = New System.Drawing.Size(314, 22)
        Me.mnu4498U_MakeVBK.Text = "Формирование ЭВБК и архивных файлов"
        '
        'mnu4498U_MakeESPD
        '
        Me.mnu4498U_MakeESPD.Name = "mnu4498U_MakeESPD"
        Me.mnu4498U_MakeESPD.Size = New System.Drawing.Size(314, 22)
        Me.mnu4498U_MakeESPD.Text = "Формирование ЭСПД и архивных файлов"
        '
        'Mnu4498U_MakeES
        '
        Me.Mnu4498U_MakeES.Name = "Mnu4498U_MakeES"
        Me.Mnu4498U_MakeES.Size = New System.Drawing.Size(314, 22)
        Me.Mnu4498U_MakeES.Text = "Формирование ЭС и архивных файлов"
        '
        'ToolStripSeparator47
        '
        Me.ToolStripSeparator47.Name = "ToolStripSeparator47"
        Me.ToolStripSeparator47.Size = New System.Drawing.Size(311, 6)
        '
        'mnu4498U_ARH_ES_Journal
        '
        Me.mnu4498U_ARH_ES_Journal.Name = "mnu4498U_ARH_ES_Journal"
        Me.mnu4498U_ARH_ES_Journal.Size = New System.Drawing.Size(314, 22)
        Me.mnu4498U_ARH_ES_Journal.Text = "Журнал регистрации  архивных файлов ЭС"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(311, 6)
        '
        'mnu4498U_Settings
        '
        Me.mnu4498U_Settings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu4498U_Types_Violations, Me.mnu4498U_Tuner})
        Me.mnu4498U_Settings.Name = "mnu4498U_Settings"
        Me.mnu4498U_Settings.Size = New System.Drawing.Size(314, 22)
        Me.mnu4498U_Settings.Text = "Настройка"
        '
        'mnu4498U_Types_Violations
        '
        Me.mnu4498U_Types_Violations.Name = "mnu4498U_Types_Violations"
        Me.mnu4498U_Types_Violations.Size = New System.Drawing.Size(263, 22)
        Me.mnu4498U_Types_Violations.Text = "Настройка перечня нарушений"
        '
        'mnu4498U_Tuner
        '
        Me.mnu4498U_Tuner.Name = "mnu4498U_Tuner"
        Me.mnu4498U_Tuner.Size = New System.Drawing.Size(263, 22)
        Me.mnu4498U_Tuner.Text = "Настройка выявления нарушений"
        '
        'ToolStripSeparator46
        '
        Me.ToolStripSeparator46.Name = "ToolStripSeparator46"
        Me.ToolStripSeparator46.Size = New System.Drawing.Size(282, 6)
        '
        'mnu788P
        '
        Me.mnu788P.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu788P_Zapros, Me.mnu788P_ES})
        Me.mnu788P.Name = "mnu788P"
        Me.mnu788P.Size = New System.Drawing.Size(285, 22)
        Me.mnu788P.Text = "788-П"
        '
        'mnu788P_Zapros
        '
        Me.mnu788P_Zapros.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu788P_Zapros_Make, Me.mnu788P_Zapros_Arj, Me.mnu788P_Zapros_Journal, Me.mnu788P_Zapros_UV, Me.mnu788P_Zapros_Kvit})
        Me.mnu788P_Zapros.Name = "mnu788P_Zapros"
        Me.mnu788P_Zapros.Size = New System.Drawing.Size(494, 22)
        Me.mnu788P_Zapros.Text = "Запрос в ЦБ России информации о ДТ"
        '
        'mnu788P_Zapros_Make
        '
        Me.mnu788P_Zapros_Make.Name = "mnu788P_Zapros_Make"
        Me.mnu788P_Zapros_Make.Size = New System.Drawing.Size(612, 22)
        Me.mnu788P_Zapros_Make.Text = "Формирование запросов информации о ДТ"
        '
        'mnu788P_Zapros_Arj
        '
        Me.mnu788P_Zapros_Arj.Name = "mnu788P_Zapros_Arj"
        Me.mnu788P_Zapros_Arj.Size = New System.Drawing.Size(612, 22)
        Me.mnu788P_Zapros_Arj.Text = "Формирование архивных файлов с запросами информации о ДТ"
        '
        'mnu788P_Zapros_Journal
        '
        Me.mnu788P_Zapros_Journal.Name = "mnu788P_Zapros_Journal"
        Me.mnu788P_Zapros_Journal.Size = New System.Drawing.Size(612, 22)
        Me.mnu788P_Zapros_Journal.Text = "Журнал регистрации архивных файлов "
        '
        'mnu788P_Zapros_UV
        '
        Me.mnu788P_Zapros_UV.Name = "mnu788P_Zapros_UV"
        Me.mnu788P_Zapros_UV.Size = New System.Drawing.Size(612, 22)
        Me.mnu788P_Zapros_UV.Text = "Приём уведомлений о принятии (непринятии) архивных файлов"
        '
        'mnu788P_Zapros_Kvit
        '
        Me.mnu788P_Zapros_Kvit.Name = "mnu788P_Zapros_Kvit"
        Me.mnu788P_Zapros_Kvit.Size = New System.Drawing.Size(612, 22)
        Me.mnu788P_Zapros_Kvit.Text = "Приём ЭС с информацией о ДТ (уведомлений о невозможности направления информации о " & _
            "ДТ)"
        '
        'mnu788P_ES
        '
        Me.mnu788P_ES.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu788P_ES_Make, Me.mnu788P_ES_Arj, Me.mnu788P_ES_Journal, Me.mnu788P_ES_UV, Me.mnu788P_ES_Kvit})
        Me.mnu788P_ES.Name = "mnu788P_ES"
        Me.mnu788P_ES.Size = New System.Drawing.Size(494, 22)
        Me.mnu788P_ES.Text = "Представление в ФТС России информации о зачислении денежных средств"
        '
        'mnu788P_ES_Make
        '
        Me.mnu788P_ES_Make.Name = "mnu788P_ES_Make"
        Me.mnu788P_ES_Make.Size = New System.Drawing.Size(472, 22)
        Me.mnu788P_ES_Make.Text = "Формирование электронных сообщений с информацией о зачислении"
        '
        'mnu788P_ES_Arj
        '
        Me.mnu788P_ES_Arj.Name = "mnu788P_ES_Arj"
        Me.mnu788P_ES_Arj.Size = New System.Drawing.Size(472, 22)
        Me.mnu788P_ES_Arj.Text = "Формирование архивных файлов с электронными сообщениями"
        '
        'mnu788P_ES_Journal
        '
        Me.mnu788P_ES_Journal.Name = "mnu788P_ES_Journal"
        Me.mnu788P_ES_Journal.Size = New System.Drawing.Size(472, 22)
        Me.mnu788P_ES_Journal.Text = "Журнал регистрации архивных файлов "
        '
        'mnu788P_ES_UV
        '
        Me.mnu788P_ES_UV.Name = "mnu788P_ES_UV"
        Me.mnu788P_ES_UV.Size = New System.Drawing.Size(472, 22)
        Me.mnu788P_ES_UV.Text = "Приём уведомлений о принятии (непринятии) архивных файлов"
        '
        'mnu788P_ES_Kvit
        '
        Me.mnu788P_ES_Kvit.Name = "mnu788P_ES_Kvit"
        Me.mnu788P_ES_Kvit.Size = New System.Drawing.Size(472, 22)
        Me.mnu788P_ES_Kvit.Text = "Приём квитанций о принятии (непринятии) электронного сообщения"
        '
        'mnuFTS_FNS
        '
        Me.mnuFTS_FNS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGTD, Me.mnuSTAT, Me.ToolStripSeparator43, Me.mnu211Pr, Me.ToolStripSeparator2, Me.mnu172U})
        Me.mnuFTS_FNS.Name = "mnuFTS_FNS"
        Me.mnuFTS_FNS.Size = New System.Drawing.Size(175, 19)
        Me.mnuFTS_FNS.Text = "Обмен с ФТС  / ФНС России"
        '
        'mnuGTD
        '
        Me.mnuGTD.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuGTD_ES, Me.MnuGTD_ARJ, Me.MnuGTD_ARJ_JOURNAL, Me.ToolStripSeparator38, Me.MnuFrmGTD_ARJ_KVITOK, Me.MnuGTD_KVIT_UNLOAD, Me.ToolStripSeparator40, Me.mnuDT_REPORTfromFTSMnu, Me.mnuKDT_REPORTfromFTSMnu})
        Me.mnuGTD.Name = "mnuGTD"
        Me.mnuGTD.Size = New System.Drawing.Size(635, 22)
        Me.mnuGTD.Text = "Приём информации о зарегистрированных таможенными органами декларациях на товары"
        '
        'MnuGTD_ES
        '
        Me.MnuGTD_ES.Name = "MnuGTD_ES"
        Me.MnuGTD_ES.Size = New System.Drawing.Size(638, 22)
        Me.MnuGTD_ES.Text = "Приём электронных сообщений из ФТС России, содержащих информацию о декларациях на т" & _
            "овары"
        '
        'MnuGTD_ARJ
        '
        Me.MnuGTD_ARJ.Name = "MnuGTD_ARJ"
        Me.MnuGTD_ARJ.Size = New System.Drawing.Size(638, 22)
        Me.MnuGTD_ARJ.Text = "Формирование архивных файлов"
        '
        'MnuGTD_ARJ_JOURNAL
        '
        Me.MnuGTD_ARJ_JOURNAL.Name = "MnuGTD_ARJ_JOURNAL"
        Me.MnuGTD_ARJ_JOURNAL.Size = New System.Drawing.Size(638, 22)
        Me.MnuGTD_ARJ_JOURNAL.Text = "Журнал регистрации архивных файлов "
        '
        'ToolStripSeparator38
        '
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        Me.ToolStripSeparator38.Size = New System.Drawing.Size(635, 6)
        '
        'MnuFrmGTD_ARJ_KVITOK
        '
        Me.MnuFrmGTD_ARJ_KVITOK.Name = "MnuFrmGTD_ARJ_KVITOK"
        Me.MnuFrmGTD_ARJ_KVITOK.Size = New System.Drawing.Size(638, 22)
        Me.MnuFrmGTD_ARJ_KVITOK.Text = "Приём уведомлений о принятии (непринятии) архивных файлов"
        '
        'MnuGTD_KVIT_UNLOAD
        '
        Me.MnuGTD_KVIT_UNLOAD.Name = "MnuGTD_KVIT_UNLOAD"
        Me.MnuGTD_KVIT_UNLOAD.Size = New System.Drawing.Size(638, 22)
        Me.MnuGTD_KVIT_UNLOAD.Text = "Список сформированных квитанций о принятии (непринятии) ЭС"
        '
        'ToolStripSeparator40
        '
        Me.ToolStripSeparator40.Name = "ToolStripSeparator40"
        Me.ToolStripSeparator40.Size = New System.Drawing.Size(635, 6)
        '
        'mnuDT_REPORTfromFTSMnu
        '
        Me.mnuDT_REPORTfromFTSMnu.Name = "mnuDT_REPORTfromFTSMnu"
        Me.mnuDT_REPORTfromFTSMnu.Size = New System.Drawing.Size(638, 22)
        Me.mnuDT_REPORTfromFTSMnu.Text = "Список принятых из ФТС России электронных сообщений с информацией о декларациях на" & _
            " товары"
        '
        'mnuKDT_REPORTfromFTSMnu
        '
        Me.mnuKDT_REPORTfromFTSMnu.Name = "mnuKDT_REPORTfromFTSMnu"
        Me.mnuKDT_REPORTfromFTSMnu.Size = New System.Drawing.Size(638, 22)
        Me.mnuKDT_REPORTfromFTSMnu.Text = "Список корректирующих деклараций на товары"
        '
        'mnuSTAT
        '
        Me.mnuSTAT.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuSTAT_ES, Me.MnuSTAT_ARJ, Me.MnuSTAT_ARJ_JOURNAL, Me.ToolStripSeparator48, Me.MnuFrmSTAT_ARJ_KVITOK, Me.MnuSTAT_KVIT_UNLOAD, Me.ToolStripSeparator49, Me.mnuSF_REPORTfromFTSMnu_, Me.mnuKSF_REPORTfromFTSMnu_})
        Me.mnuSTAT.Enabled = False
        Me.mnuSTAT.Name = "mnuSTAT"
        Me.mnuSTAT.Size = New System.Drawing.Size(635, 22)
        Me.mnuSTAT.Text = "Приём информации о зарегистрированных таможенными органами статистических формах"
        Me.mnuSTAT.Visible = False
        '
        'MnuSTAT_ES
        '
        Me.MnuSTAT_ES.Name = "MnuSTAT_ES"
        Me.MnuSTAT_ES.Size = New System.Drawing.Size(641, 22)
        Me.MnuSTAT_ES.Text = "Приём электронных сообщений из ФТС России, содержащих информацию о статистических " & _
            "формах"
        '
        'MnuSTAT_ARJ
        '
        Me.MnuSTAT_ARJ.Name = "MnuSTAT_ARJ"
        Me.MnuSTAT_ARJ.Size = New System.Drawing.Size(641, 22)
        Me.MnuSTAT_ARJ.Text = "Формирование архивных файлов"
        '
        'MnuSTAT_ARJ_JOURNAL
        '
        Me.MnuSTAT_ARJ_JOURNAL.Name = "MnuSTAT_ARJ_JOURNAL"
        Me.MnuSTAT_ARJ_JOURNAL.Size = New System.Drawing.Size(641, 22)
        Me.MnuSTAT_ARJ_JOURNAL.Text = "Журнал регистрации архивных файлов "
        '
        'ToolStripSeparator48
        '
        Me.ToolStripSeparator48.Name = "ToolStripSeparator48"
        Me.ToolStripSeparator48.Size = New System.Drawing.Size(638, 6)
        '
        'MnuFrmSTAT_ARJ_KVITOK
        '
        Me.MnuFrmSTAT_ARJ_KVITOK.Name = "MnuFrmSTAT_ARJ_KVITOK"
        Me.MnuFrmSTAT_ARJ_KVITOK.Size = New System.Drawing.Size(641, 22)
        Me.MnuFrmSTAT_ARJ_KVITOK.Text = "Приём уведомлений о принятии (непринятии) архивных файлов"
        '
        'MnuSTAT_KVIT_UNLOAD
        '
        Me.MnuSTAT_KVIT_UNLOAD.Name = "MnuSTAT_KVIT_UNLOAD"
        Me.MnuSTAT_KVIT_UNLOAD.Size = New System.Drawing.Size(641, 22)
        Me.MnuSTAT_KVIT_UNLOAD.Text = "Список сформированных квитанций о принятии (непринятии) ЭС"
        '
        'ToolStripSeparator49
        '
        Me.ToolStripSeparator49.Name = "ToolStripSeparator49"
        Me.ToolStripSeparator49.Size = New System.Drawing.Size(638, 6)
        '
        'mnuSF_REPORTfromFTSMnu_
        '
        Me.mnuSF_REPORTfromFTSMnu_.Name = "mnuSF_REPORTfromFTSMnu_"
        Me.mnuSF_REPORTfromFTSMnu_.Size = New System.Drawing.Size(641, 22)
        Me.mnuSF_REPORTfromFTSMnu_.Text = "Список принятых из ФТС России электронных сообщений с информацией о статистических" & _
            " формах"
        '
        'mnuKSF_REPORTfromFTSMnu_
        '
        Me.mnuKSF_REPORTfromFTSMnu_.Name = "mnuKSF_REPORTfromFTSMnu_"
        Me.mnuKSF_REPORTfromFTSMnu_.Size = New System.Drawing.Size(641, 22)
        Me.mnuKSF_REPORTfromFTSMnu_.Text = "Список корректирующих статистических форм"
        '
        'ToolStripSeparator43
        '
        Me.ToolStripSeparator43.Name = "ToolStripSeparator43"
        Me.ToolStripSeparator43.Size = New System.Drawing.Size(632, 6)
        '
        'mnu211Pr
        '
        Me.mnu211Pr.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu211Pr_ES, Me.mnu211Pr_ARJ, Me.mnu211Pr_ARJ_JOURNAL, Me.ToolStripSeparator44, Me.mnu211Pr_KVITOK})
        Me.mnu211Pr.Name = "mnu211Pr"
        Me.mnu211Pr.Size = New System.Drawing.Size(635, 22)
        Me.mnu211Pr.Text = "Проверка информации об открытии счёта в банке за пределами территории РФ"
        '
        'mnu211Pr_ES
        '
        Me.mnu211Pr_ES.Name = "mnu211Pr_ES"
        Me.mnu211Pr_ES.Size = New System.Drawing.Size(316, 22)
        Me.mnu211Pr_ES.Text = "Формирование электронных сообщений"
        '
        'mnu211Pr_ARJ
        '
        Me.mnu211Pr_ARJ.Name = "mnu211Pr_ARJ"
        Me.mnu211Pr_ARJ.Size = New System.Drawing.Size(316, 22)
        Me.mnu211Pr_ARJ.Text = "Формирование архивных файлов"
        '
        'mnu211Pr_ARJ_JOURNAL
        '
        Me.mnu211Pr_ARJ_JOURNAL.Name = "mnu211Pr_ARJ_JOURNAL"
        Me.mnu211Pr_ARJ_JOURNAL.Size = New System.Drawing.Size(316, 22)
        Me.mnu211Pr_ARJ_JOURNAL.Text = "Журнал регистрации архивных файлов"
        '
        'ToolStripSeparator44
        '
        Me.ToolStripSeparator44.Name = "ToolStripSeparator44"
        Me.ToolStripSeparator44.Size = New System.Drawing.Size(313, 6)
        '
        'mnu211Pr_KVITOK
        '
        Me.mnu211Pr_KVITOK.Name = "mnu211Pr_KVITOK"
        Me.mnu211Pr_KVITOK.Size = New System.Drawing.Size(316, 22)
        Me.mnu211Pr_KVITOK.Text = "Приём справок / квитанций из ФНС России"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(632, 6)
        '
        'mnu172U
        '
        Me.mnu172U.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu172U_ES_Make, Me.mnu172U_ES_ARJ, Me.mnu172U_ES_Journal, Me.mnu172U_ES_UV, Me.mnu172U_ES_Kvit})
        Me.mnu172U.Name = "mnu172U"
        Me.mnu172U.Size = New System.Drawing.Size(635, 22)
        Me.mnu172U.Text = "Представление в ФТС России информации о соблюдении порядка оплаты поставки природн" & _
            "ого газа"
        '
        'mnu172U_ES_Make
        '
        Me.mnu172U_ES_Make.Name = "mnu172U_ES_Make"
        Me.mnu172U_ES_Make.Size = New System.Drawing.Size(439, 22)
        Me.mnu172U_ES_Make.Text = "Формирование электронных сообщений"
        '
        'mnu172U_ES_ARJ
        '
        Me.mnu172U_ES_ARJ.Name = "mnu172U_ES_ARJ"
        Me.mnu172U_ES_ARJ.Size = New System.Drawing.Size(439, 22)
        Me.mnu172U_ES_ARJ.Text = "Формирование архивных файлов с электронными сообщениями"
        '
        'mnu172U_ES_Journal
        '
        Me.mnu172U_ES_Journal.Name = "mnu172U_ES_Journal"
        Me.mnu172U_ES_Journal.Size = New System.Drawing.Size(439, 22)
        Me.mnu172U_ES_Journal.Text = "Журнал регистрации архивных файлов "
        '
        'mnu172U_ES_UV
        '
        Me.mnu172U_ES_UV.Name = "mnu172U_ES_UV"
        Me.mnu172U_ES_UV.Size = New System.Drawing.Size(439, 22)
        Me.mnu172U_ES_UV.Text = "Приём уведомлений о принятии (непринятии) архивных файлов"
        '
        'mnu172U_ES_Kvit
        '
        Me.mnu172U_ES_Kvit.Name = "mnu172U_ES_Kvit"
        Me.mnu172U_ES_Kvit.Size = New System.Drawing.Size(439, 22)
        Me.mnu172U_ES_Kvit.Text = "Приём квитанций о принятии (непринятии) ЭС"
        '
        'mnuVK_UVED
        '
        Me.mnuVK_UVED.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExportToClient, Me.mnuImportFromClient, Me.ToolStripSeparator8, Me.mnuAboutVK_UVED})
        Me.mnuVK_UVED.Name = "mnuVK_UVED"
        Me.mnuVK_UVED.Size = New System.Drawing.Size(115, 19)
        Me.mnuVK_UVED.Text = "Обмен с ВК УВЭД"
        '
        'mnuExportToClient
        '
        Me.mnuExportToClient.Name = "mnuExportToClient"
        Me.mnuExportToClient.Size = New System.Drawing.Size(286, 22)
        Me.mnuExportToClient.Text = "Передача информации Клиенту Банка"
        '
        'mnuImportFromClient
        '
        Me.mnuImportFromClient.Name = "mnuImportFromClient"
        Me.mnuImportFromClient.Size = New System.Drawing.Size(286, 22)
        Me.mnuImportFromClient.Text = "Приём информации от Клиента Банка"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(283, 6)
        '
        'mnuAboutVK_UVED
        '
        Me.mnuAboutVK_UVED.Name = "mnuAboutVK_UVED"
        Me.mnuAboutVK_UVED.Size = New System.Drawing.Size(286, 22)
        Me.mnuAboutVK_UVED.Text = "Что такое ВК УВЭД ?"
        '
        'mnuService
        '
        Me.mnuService.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPS_to_UK_Convert, Me.mnuMassPereof, Me.mnuMassClose, Me.mnuMassCloseOpenEdit, Me.mnuMassSetPrizFix, Me.mnuMassSetPDInfo, Me.mnuMassRecommendtoTransfer4512U, Me.mnuChangeTypeSaveGraficFiles, Me.ToolStripSeparator9, Me.mnuAcceptUK, Me.mnuLoadFromFilial, Me.ToolStripSeparator10, Me.mnuTransferBetweenClients, Me.ToolStripSeparator14, Me.mnuLoad, Me.ToolStripSeparator11, Me.mnuStreamingPrintVBK, Me.mnuStreamingPrintSPD, Me.mnuStreamingPrintGraficFiles, Me.mnuStreamingPrintVBK_SPD, Me.ToolStripSeparator45, Me.mnuRaspred})
        Me.mnuService.Name = "mnuService"
        Me.mnuService.Size = New System.Drawing.Size(59, 19)
        Me.mnuService.Text = "Сервис"
        '
        'mnuPS_to_UK_Convert
        '
        Me.mnuPS_to_UK_Convert.Enabled = False
        Me.mnuPS_to_UK_Convert.Name = "mnuPS_to_UK_Convert"
        Me.mnuPS_to_UK_Convert.Size = New System.Drawing.Size(522, 22)
        Me.mnuPS_to_UK_Convert.Text = "Массовое приведение ПС к форме Инструкции № 181-И"
        Me.mnuPS_to_UK_Convert.Visible = False
        '
        'mnuMassPereof
        '
        Me.mnuMassPereof.Name = "mnuMassPereof"
        Me.mnuMassPereof.Size = New System.Drawing.Size(522, 22)
        Me.mnuMassPereof.Text = "Массовое изменение сведений об учтённых контрактах (договорах)"
        '
        'mnuMassClose
        '
        Me.mnuMassClose.Name = "mnuMassClose"
        Me.mnuMassClose.Size = New System.Drawing.Size(522, 22)
        Me.mnuMassClose.Text = "Массовое снятие с учёта контрактов (договоров)"
        '
        'mnuMassCloseOpenEdit
        '
        Me.mnuMassCloseOpenEdit.Name = "mnuMassCloseOpenEdit"
        Me.mnuMassCloseOpenEdit.Size = New System.Drawing.Size(522, 22)
        Me.mnuMassCloseOpenEdit.Text = "Массовое закрытие/открытие документов для редактирования"
        '
        'mnuMassSetPrizFix
        '
        Me.mnuMassSetPrizFix.Name = "mnuMassSetPrizFix"
        Me.mnuMassSetPrizFix.Size = New System.Drawing.Size(522, 22)
        Me.mnuMassSetPrizFix.Text = "Массовая установка/снятие признака периодического фиксированного платежа"
        '
        'mnuMassSetPDInfo
        '
        Me.mnuMassSetPDInfo.Name = "mnuMassSetPDInfo"
        Me.mnuMassSetPDInfo.Size = New System.Drawing.Size(522, 22)
        Me.mnuMassSetPDInfo.Text = "Массовое заполнение/удаление информации в ПД"
        '
        'mnuMassRecommendtoTransfer4512U
        '
        Me.mnuMassRecommendtoTransfer4512U.Name = "mnuMassRecommendtoTransfer4512U"
        Me.mnuMassRecommendtoTransfer4512U.Size = New System.Drawing.Size(522, 22)
        Me.mnuMassRecommendtoTransfer4512U.Text = "Массовая рекомендация УК к передаче ЭСВТ и ЭСКР (4512-У)"
        '
        'mnuChangeTypeSaveGraficFiles
        '
        Me.mnuChangeTypeSaveGraficFiles.Name = "mnuChangeTypeSaveGraficFiles"
        Me.mnuChangeTypeSaveGraficFiles.Size = New System.Drawing.Size(522, 22)
        Me.mnuChangeTypeSaveGraficFiles.Text = "Массовое изменение способа хранения электронных копий документов"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(519, 6)
        '
        'mnuAcceptUK
        '
        Me.mnuAcceptUK.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAcceptUKRequest, Me.mnuAcceptUKArch, Me.mnuAcceptUKLoad})
        Me.mnuAcceptUK.Name = "mnuAcceptUK"
        Me.mnuAcceptUK.Size = New System.Drawing.Size(522, 22)
        Me.mnuAcceptUK.Text = "Приём учтённых контрактов (договоров) на обслуживание"
        '
        'mnuAcceptUKRequest
        '
        Me.mnuAcceptUKRequest.Name = "mnuAcceptUKRequest"
        Me.mnuAcceptUKRequest.Size = New System.Drawing.Size(261, 22)
        Me.mnuAcceptUKRequest.Text = "Запрос ВБК в Банке России"
        '
        'mnuAcceptUKArch
        '
        Me.mnuAcceptUKArch.Name = "mnuAcceptUKArch"
        Me.mnuAcceptUKArch.Size = New System.Drawing.Size(261, 22)
        Me.mnuAcceptUKArch.Text = "Формирование архивных файлов"
        Me.mnuAcceptUKArch.Visible = False
        '
        'mnuAcceptUKLoad
        '
        Me.mnuAcceptUKLoad.Name = "mnuAcceptUKLoad"
        Me.mnuAcceptUKLoad.Size = New System.Drawing.Size(261, 22)
        Me.mnuAcceptUKLoad.Text = "Загрузка ВБК"
        '
        'mnuLoadFromFilial
        '
        Me.mnuLoadFromFilial.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFilialAcceptUK, Me.mnuFilialAcceptDogovor})
        Me.mnuLoadFromFilial.Name = "mnuLoadFromFilial"
        Me.mnuLoadFromFilial.Size = New System.Drawing.Size(522, 22)
        Me.mnuLoadFromFilial.Text = "Загрузка информации из другого филиала Банка"
        '
        'mnuFilialAcceptUK
        '
        Me.mnuFilialAcceptUK.Name = "mnuFilialAcceptUK"
        Me.mnuFilialAcceptUK.Size = New System.Drawing.Size(396, 22)
        Me.mnuFilialAcceptUK.Text = "Приём контрактов (договоров) на обслуживание"
        '
        'mnuFilialAcceptDogovor
        '
        Me.mnuFilialAcceptDogovor.Name = "mnuFilialAcceptDogovor"
        Me.mnuFilialAcceptDogovor.Size = New System.Drawing.Size(396, 22)
        Me.mnuFilialAcceptDogovor.Text = "Перенос контрактов (договоров) без уникального номера"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(519, 6)
        '
        'mnuTransferBetweenClients
        '
        Me.mnuTransferBetweenClients.Name = "mnuTransferBetweenClients"
        Me.mnuTransferBetweenClients.Size = New System.Drawing.Size(522, 22)
        Me.mnuTransferBetweenClients.Text = "Перенос информации от Клиента к Клиенту"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(519, 6)
        '
        'mnuLoad
        '
        Me.mnuLoad.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCSVLoad, Me.mnuXMLLoad, Me.mnuWordLoad})
        Me.mnuLoad.Name = "mnuLoad"
        Me.mnuLoad.Size = New System.Drawing.Size(522, 22)
        Me.mnuLoad.Text = "Загрузка информации из внешних систем"
        '
        'mnuCSVLoad
        '
        Me.mnuCSVLoad.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCSVLoadResident, Me.mnuCSVLoadOplata, Me.mnuCSVLoadSprValOpr, Me.mnuCSVLoadSprConfirm, Me.mnuCSVLoadLogInOut, Me.ToolStripSeparator16, Me.mnuCSVLoadTuner})
        Me.mnuCSVLoad.Name = "mnuCSVLoad"
        Me.mnuCSVLoad.Size = New System.Drawing.Size(384, 22)
        Me.mnuCSVLoad.Text = "Загрузка информации из текстовых файлов"
        '
        'mnuCSVLoadResident
        '
        Me.mnuCSVLoadResident.Name = "mnuCSVLoadResident"
        Me.mnuCSVLoadResident.Size = New System.Drawing.Size(392, 22)
        Me.mnuCSVLoadResident.Text = "Клиенты Банка"
        '
        'mnuCSVLoadOplata
        '
        Me.mnuCSVLoadOplata.Name = "mnuCSVLoadOplata"
        Me.mnuCSVLoadOplata.Size = New System.Drawing.Size(392, 22)
        Me.mnuCSVLoadOplata.Text = "Платежи"
        '
        'mnuCSVLoadSprValOpr
        '
        Me.mnuCSVLoadSprValOpr.Name = "mnuCSVLoadSprValOpr"
        Me.mnuCSVLoadSprValOpr.Size = New System.Drawing.Size(392, 22)
        Me.mnuCSVLoadSprValOpr.Text = "Справки о валютных операциях"
        '
        'mnuCSVLoadSprConfirm
        '
        Me.mnuCSVLoadSprConfirm.Name = "mnuCSVLoadSprConfirm"
        Me.mnuCSVLoadSprConfirm.Size = New System.Drawing.Size(392, 22)
        Me.mnuCSVLoadSprConfirm.Text = "Справки о подтверждающих документах"
        '
        'mnuCSVLoadLogInOut
        '
        Me.mnuCSVLoadLogInOut.Name = "mnuCSVLoadLogInOut"
        Me.mnuCSVLoadLogInOut.Size = New System.Drawing.Size(392, 22)
        Me.mnuCSVLoadLogInOut.Text = "Журнал регистрации входящих и исходящих документов"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(389, 6)
        '
        'mnuCSVLoadTuner
        '
        Me.mnuCSVLoadTuner.Name = "mnuCSVLoadTuner"
        Me.mnuCSVLoadTuner.Size = New System.Drawing.Size(392, 22)
        Me.mnuCSVLoadTuner.Text = "Настройка"
        '
        'mnuXMLLoad
        '
        Me.mnuXMLLoad.Name = "mnuXMLLoad"
        Me.mnuXMLLoad.Size = New System.Drawing.Size(384, 22)
        Me.mnuXMLLoad.Text = "Загрузка информации из XML-файлов формата АСВКБ"
        '
        'mnuWordLoad
        '
        Me.mnuWordLoad.Name = "mnuWordLoad"
        Me.mnuWordLoad.Size = New System.Drawing.Size(384, 22)
        Me.mnuWordLoad.Text = "Загрузка информации из Word-файлов формата АСВКБ"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(519, 6)
        '
        'mnuStreamingPrintVBK
        '
        Me.mnuStreamingPrintVBK.Name = "mnuStreamingPrintVBK"
        Me.mnuStreamingPrintVBK.Size = New System.Drawing.Size(522, 22)
        Me.mnuStreamingPrintVBK.Text = "Потоковая печать ВБК и раздела I «Учётная информация» ВБК ( ПС )"
        '
        'mnuStreamingPrintSPD
        '
        Me.mnuStreamingPrintSPD.Name = "mnuStreamingPrintSPD"
        Me.mnuStreamingPrintSPD.Size = New System.Drawing.Size(522, 22)
        Me.mnuStreamingPrintSPD.Text = "Потоковая печать справок "
        '
        'mnuStreamingPrintGraficFiles
        '
        Me.mnuStreamingPrintGraficFiles.Name = "mnuStreamingPrintGraficFiles"
        Me.mnuStreamingPrintGraficFiles.Size = New System.Drawing.Size(522, 22)
        Me.mnuStreamingPrintGraficFiles.Text = "Потоковая печать электронных копий документов"
        '
        'mnuStreamingPrintVBK_SPD
        '
        Me.mnuStreamingPrintVBK_SPD.Enabled = False
        Me.mnuStreamingPrintVBK_SPD.Name = "mnuStreamingPrintVBK_SPD"
        Me.mnuStreamingPrintVBK_SPD.Size = New System.Drawing.Size(522, 22)
        Me.mnuStreamingPrintVBK_SPD.Text = "Потоковая печать ВБК и СПД"
        Me.mnuStreamingPrintVBK_SPD.Visible = False
        '
        'ToolStripSeparator45
        '
        Me.ToolStripSeparator45.Name = "ToolStripSeparator45"
        Me.ToolStripSeparator45.Size = New System.Drawing.Size(519, 6)
        '
        'mnuRaspred
        '
        Me.mnuRaspred.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRaspredOplata, Me.mnuRaspredPD, Me.ToolStripSeparator39, Me.mnuRaspredAll, Me.mnuCancelRaspredAll, Me.mnuRaspredOtchet})
        Me.mnuRaspred.Name = "mnuRaspred"
        Me.mnuRaspred.Size = New System.Drawing.Size(522, 22)
        Me.mnuRaspred.Text = "Распределение"
        '
        'mnuRaspredOplata
        '
        Me.mnuRaspredOplata.Name = "mnuRaspredOplata"
        Me.mnuRaspredOplata.Size = New System.Drawing.Size(344, 22)
        Me.mnuRaspredOplata.Text = "Распределение платежей"
        '
        'mnuRaspredPD
        '
        Me.mnuRaspredPD.Name = "mnuRaspredPD"
        Me.mnuRaspredPD.Size = New System.Drawing.Size(344, 22)
        Me.mnuRaspredPD.Text = "Распределение ПД"
        '
        'ToolStripSeparator39
        '
        Me.ToolStripSeparator39.Name = "ToolStripSeparator39"
        Me.ToolStripSeparator39.Size = New System.Drawing.Size(341, 6)
        '
        'mnuRaspredAll
        '
        Me.mnuRaspredAll.Name = "mnuRaspredAll"
        Me.mnuRaspredAll.Size = New System.Drawing.Size(344, 22)
        Me.mnuRaspredAll.Text = "Массовое распределение ПД на платежи"
        '
        'mnuCancelRaspredAll
        '
        Me.mnuCancelRaspredAll.Name = "mnuCancelRaspredAll"
        Me.mnuCancelRaspredAll.Size = New System.Drawing.Size(344, 22)
        Me.mnuCancelRaspredAll.Text = "Массовая отмена распределения ПД на платежи"
        '
        'mnuRaspredOtchet
        '
        Me.mnuRaspredOtchet.Name = "mnuRaspredOtchet"
        Me.mnuRaspredOtchet.Size = New System.Drawing.Size(344, 22)
        Me.mnuRaspredOtchet.Text = "Контроль распределения"
        '
        'mnuInformation
        '
        Me.mnuInformation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me.ToolStripSeparator6, Me.mnuAboutNews, Me.ToolStripSeparator7, Me.mnuAccountInfo, Me.mnuContacts, Me.mnuAboutProgram})
        Me.mnuInformation.Name = "mnuInformation"
        Me.mnuInformation.Size = New System.Drawing.Size(65, 19)
        Me.mnuInformation.Text = "Справка"
        '
        'mnuHelp
        '
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuHelp.Size = New System.Drawing.Size(236, 22)
        Me.mnuHelp.Text = "Содержание"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(233, 6)
        '
        'mnuAboutNews
        '
        Me.mnuAboutNews.Name = "mnuAboutNews"
        Me.mnuAboutNews.Size = New System.Drawing.Size(236, 22)
        Me.mnuAboutNews.Text = "Что нового в АСВКБ ?"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(233, 6)
        '
        'mnuAccountInfo
        '
        Me.mnuAccountInfo.Name = "mnuAccountInfo"
        Me.mnuAccountInfo.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.mnuAccountInfo.Size = New System.Drawing.Size(236, 22)
        Me.mnuAccountInfo.Text = "Моя учетная запись"
        '
        'mnuContacts
        '
        Me.mnuContacts.Name = "mnuContacts"
        Me.mnuContacts.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuContacts.Size = New System.Drawing.Size(236, 22)
        Me.mnuContacts.Text = "Контактная информация"
        '
        'mnuAboutProgram
        '
        Me.mnuAboutProgram.Name = "mnuAboutProgram"
        Me.mnuAboutProgram.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuAboutProgram.Size = New System.Drawing.Size(236, 22)
        Me.mnuAboutProgram.Text = "О программе"
        '
        'toolDocuments
        '
        Me.toolDocuments.BackColor = System.Drawing.Color.White
        Me.toolDocuments.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolDocuments.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.toolDocuments.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnBank, Me.btnResidents, Me.btnSchet, Me.btnInPart, Me.btnInPartBanks, Me.btnDogovor, Me.btnUK, Me.btnOplata, Me.btnVO, Me.btnSVO, Me.btnPD, Me.btnSPD, Me.btnGraficFiles, Me.ToolStripSeparator1, Me.btnVK, Me.btnVK_138, Me.btnNSI, Me.btnQuery, Me.btnJOBS})
        Me.toolDocuments.Location = New System.Drawing.Point(0, 23)
        Me.toolDocuments.Name = "toolDocuments"
        Me.toolDocuments.Padding = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.toolDocuments.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.toolDocuments.Size = New System.Drawing.Size(1276, 87)
        Me.toolDocuments.TabIndex = 1
        '
        'btnBank
        '
        Me.btnBank.AutoToolTip = False
        Me.btnBank.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.btnBank.ForeColor = System.Drawing.Color.Black
        Me.btnBank.Image = My.Resources.Resources.img_Bank
        Me.btnBank.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnBank.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBank.Name = "btnBank"
        Me.btnBank.Size = New System.Drawing.Size(70, 78)
        Me.btnBank.Text = "Банк" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "( Филиалы )"
        Me.btnBank.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnResidents
        '
        Me.btnResidents.AutoToolTip = False
        Me.btnResidents.ForeColor = System.Drawing.Color.Black
        Me.btnResidents.Image = My.Resources.Resources.img_Resident
        Me.btnResidents.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnResidents.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnResidents.Name = "btnResidents"
        Me.btnResidents.Size = New System.Drawing.Size(59, 78)
        Me.btnResidents.Text = "Клиенты"
        Me.btnResidents.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnResidents.ToolTipText = "Клиенты Банка"
        '
        'btnSchet
        '
        Me.btnSchet.AutoToolTip = False
        Me.btnSchet.ForeColor = System.Drawing.Color.Black
        Me.btnSchet.Image = My.Resources.Resources.img_BankCard
        Me.btnSchet.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSchet.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSchet.Margin = New System.Windows.Forms.Padding(5, 1, 0, 2)
        Me.btnSchet.Name = "btnSchet"
        Me.btnSchet.Size = New System.Drawing.Size(52, 78)
        Me.btnSchet.Text = "Счета"
        Me.btnSchet.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSchet.ToolTipText = "Счета"
        '
        'btnInPart
        '
        Me.btnInPart.AutoToolTip = False
        Me.btnInPart.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnInPart.ForeColor = System.Drawing.Color.Black
        Me.btnInPart.Image = My.Resources.Resources.img_InPart
        Me.btnInPart.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnInPart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnInPart.Name = "btnInPart"
        Me.btnInPart.Size = New System.Drawing.Size(82, 78)
        Me.btnInPart.Text = "Контрагенты"
        Me.btnInPart.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnInPart.ToolTipText = "Контрагенты"
        '
        'btnInPartBanks
        '
        Me.btnInPartBanks.AutoToolTip = False
        Me.btnInPartBanks.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.btnInPartBanks.ForeColor = System.Drawing.Color.Black
        Me.btnInPartBanks.Image = My.Resources.Resources.img_InPartBank
        Me.btnInPartBanks.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnInPartBanks.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnInPartBanks.Name = "btnInPartBanks"
        Me.btnInPartBanks.Size = New System.Drawing.Size(85, 78)
        Me.btnInPartBanks.Text = "Банки" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "контрагентов"
        Me.btnInPartBanks.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnInPartBanks.ToolTipText = "Банки Контрагентов"
        '
        'btnDogovor
        '
        Me.btnDogovor.AutoToolTip = False
        Me.btnDogovor.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.btnDogovor.ForeColor = System.Drawing.Color.Black
        Me.btnDogovor.Image = My.Resources.Resources.img_Contract
        Me.btnDogovor.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDogovor.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnDogovor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDogovor.Margin = New System.Windows.Forms.Padding(40, 1, 0, 2)
        Me.btnDogovor.Name = "btnDogovor"
        Me.btnDogovor.Size = New System.Drawing.Size(76, 78)
        Me.btnDogovor.Text = "Контракты" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "( договоры )"
        Me.btnDogovor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnUK
        '
        Me.btnUK.AutoToolTip = False
        Me.btnUK.ForeColor = System.Drawing.Color.Black
        Me.btnUK.Image = My.Resources.Resources.img_UK
        Me.btnUK.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUK.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnUK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUK.Name = "btnUK"
        Me.btnUK.Size = New System.Drawing.Size(52, 78)
        Me.btnUK.Text = "УК"
        Me.btnUK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnUK.ToolTipText = "Учтённые контракты (договоры) и ПС"
        '
        'btnOplata
        '
        Me.btnOplata.AutoToolTip = False
        Me.btnOplata.ForeColor = System.Drawing.Color.Black
        Me.btnOplata.Image = My.Resources.Resources.img_Oplata
        Me.btnOplata.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnOplata.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOplata.Name = "btnOplata"
        Me.btnOplata.Size = New System.Drawing.Size(60, 78)
        Me.btnOplata.Text = "Платежи"
        Me.btnOplata.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnOplata.ToolTipText = "Платежи"
        '
        'btnVO
        '
        Me.btnVO.AutoToolTip = False
        Me.btnVO.ForeColor = System.Drawing.Color.Black
        Me.btnVO.Image = My.Resources.Resources.img_VO
        Me.btnVO.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnVO.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnVO.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnVO.Name = "btnVO"
        Me.btnVO.Size = New System.Drawing.Size(52, 78)
        Me.btnVO.Text = "ВО"
        Me.btnVO.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnVO.ToolTipText = "Валютные операции"
        '
        'btnSVO
        '
        Me.btnSVO.AutoToolTip = False
        Me.btnSVO.ForeColor = System.Drawing.Color.Black
        Me.btnSVO.Image = My.Resources.Resources.img_SVO
        Me.btnSVO.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSVO.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSVO.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSVO.Name = "btnSVO"
        Me.btnSVO.Size = New System.Drawing.Size(52, 78)
        Me.btnSVO.Text = "СВО"
        Me.btnSVO.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSVO.ToolTipText = "Справки о валютных операциях"
        '
        'btnPD
        '
        Me.btnPD.AutoToolTip = False
        Me.btnPD.ForeColor = System.Drawing.Color.Black
        Me.btnPD.Image = My.Resources.Resources.img_PD
        Me.btnPD.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnPD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPD.Name = "btnPD"
        Me.btnPD.Size = New System.Drawing.Size(52, 78)
        Me.btnPD.Text = "ПД"
        Me.btnPD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnPD.ToolTipText = "Подтверждающие документы"
        '
        'btnSPD
        '
        Me.btnSPD.AutoToolTip = False
        Me.btnSPD.ForeColor = System.Drawing.Color.Black
        Me.btnSPD.Image = My.Resources.Resources.img_SPD
        Me.btnSPD.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSPD.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSPD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSPD.Name = "btnSPD"
        Me.btnSPD.Size = New System.Drawing.Size(52, 78)
        Me.btnSPD.Text = "СПД"
        Me.btnSPD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSPD.ToolTipText = "Справки о подтверждающих документах"
        '
        'btnGraficFiles
        '
        Me.btnGraficFiles.AutoToolTip = False
        Me.btnGraficFiles.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.btnGraficFiles.Image = My.Resources.Resources.img_GraficFiles
        Me.btnGraficFiles.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnGraficFiles.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGraficFiles.Margin = New System.Windows.Forms.Padding(40, 1, 0, 2)
        Me.btnGraficFiles.Name = "btnGraficFiles"
        Me.btnGraficFiles.Size = New System.Drawing.Size(83, 78)
        Me.btnGraficFiles.Text = "Электронные" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "копии"
        Me.btnGraficFiles.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Margin = New System.Windows.Forms.Padding(118, 0, 0, 0)
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 81)
        '
        'btnVK
        '
        Me.btnVK.AutoToolTip = False
        Me.btnVK.Image = CType(resources.GetObject("btnVK.Image"), System.Drawing.Image)
        Me.btnVK.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnVK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnVK.Margin = New System.Windows.Forms.Padding(0)
        Me.btnVK.Name = "btnVK"
        Me.btnVK.Size = New System.Drawing.Size(36, 81)
        Me.btnVK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnVK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnVK.ToolTipText = "Валютный контроль"
        '
        'btnVK_138
        '
        Me.btnVK_138.AutoToolTip = False
        Me.btnVK_138.Enabled = False
        Me.btnVK_138.Image = CType(resources.GetObject("btnVK_138.Image"), System.Drawing.Image)
        Me.btnVK_138.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnVK_138.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnVK_138.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.btnVK_138.Name = "btnVK_138"
        Me.btnVK_138.Size = New System.Drawing.Size(36, 81)
        Me.btnVK_138.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnVK_138.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnVK_138.ToolTipText = "Валютный контроль (Инструкция Банка России № 138-И)"
        Me.btnVK_138.Visible = False
        '
        'btnNSI
        '
        Me.btnNSI.AutoToolTip = False
        Me.btnNSI.Image = CType(resources.GetObject("btnNSI.Image"), System.Drawing.Image)
        Me.btnNSI.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnNSI.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNSI.Margin = New System.Windows.Forms.Padding(0)
        Me.btnNSI.Name = "btnNSI"
        Me.btnNSI.Size = New System.Drawing.Size(36, 81)
        Me.btnNSI.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNSI.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNSI.ToolTipText = "Нормативно - справочная информация"
        '
        'btnQuery
        '
        Me.btnQuery.AutoToolTip = False
        Me.btnQuery.Image = CType(resources.GetObject("btnQuery.Image"), System.Drawing.Image)
        Me.btnQuery.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnQuery.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnQuery.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.btnQuery.Name = "btnQuery"
        Me.btnQuery.Size = New System.Drawing.Size(36, 81)
        Me.btnQuery.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnQuery.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnQuery.ToolTipText = "Генератор запросов"
        '
        'btnJOBS
        '
        Me.btnJOBS.AutoToolTip = False
        Me.btnJOBS.Image = CType(resources.GetObject("btnJOBS.Image"), System.Drawing.Image)
        Me.btnJOBS.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnJOBS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnJOBS.Margin = New System.Windows.Forms.Padding(0)
        Me.btnJOBS.Name = "btnJOBS"
        Me.btnJOBS.Size = New System.Drawing.Size(36, 81)
        Me.btnJOBS.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnJOBS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnJOBS.ToolTipText = "Настройка заданий для выполнения по расписанию"
        '
        'statusMain
        '
        Me.statusMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbInfo, Me.lbRegNum, Me.lbBankName, Me.lbSqlConnection})
        Me.statusMain.Location = New System.Drawing.Point(0, 524)
        Me.statusMain.Name = "statusMain"
        Me.statusMain.Size = New System.Drawing.Size(1276, 29)
        Me.statusMain.TabIndex = 3
        Me.statusMain.Text = "StatusStrip1"
        '
        'lbInfo
        '
        Me.lbInfo.AutoSize = False
        Me.lbInfo.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.lbInfo.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lbInfo.Name = "lbInfo"
        Me.lbInfo.Size = New System.Drawing.Size(100, 24)
        Me.lbInfo.Text = "Информация"
        Me.lbInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbRegNum
        '
        Me.lbRegNum.AutoSize = False
        Me.lbRegNum.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.lbRegNum.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lbRegNum.Name = "lbRegNum"
        Me.lbRegNum.Size = New System.Drawing.Size(70, 24)
        Me.lbRegNum.Text = "9999/9999"
        Me.lbRegNum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbRegNum.ToolTipText = "Регистрационный/порядковый номер Банка (филиала)"
        '
        'lbBankName
        '
        Me.lbBankName.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.lbBankName.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lbBankName.Image = My.Resources.Resources.img_Bank_16x16
        Me.lbBankName.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbBankName.Name = "lbBankName"
        Me.lbBankName.Size = New System.Drawing.Size(897, 24)
        Me.lbBankName.Spring = True
        Me.lbBankName.Text = "Наименование Банка"
        Me.lbBankName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbBankName.ToolTipText = "Банк (филиал Банка)"
        '
        'lbSqlConnection
        '
        Me.lbSqlConnection.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.lbSqlConnection.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lbSqlConnection.Name = "lbSqlConnection"
        Me.lbSqlConnection.Size = New System.Drawing.Size(194, 24)
        Me.lbSqlConnection.Text = "Сервер: АСВКБ База данных: BCC"
        Me.lbSqlConnection.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbSqlConnection.ToolTipText = "Информация о базе данных"
        '
        'toolActions
        '
        Me.toolActions.BackColor = System.Drawing.SystemColors.Control
        Me.toolActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.toolActions.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.toolActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAdd, Me.btnEdit, Me.btnDelete, Me.btnCopy, Me.btnAuthorization, Me.btnCloseOpen, Me.btnView, Me.btnPrint, Me.btnFind, Me.btnFilter, Me.btnRefresh, Me.separatorCSV, Me.btnCSVLoad})
        Me.toolActions.Location = New System.Drawing.Point(0, 110)
        Me.toolActions.Name = "toolActions"
        Me.toolActions.Padding = New System.Windows.Forms.Padding(0, 3, 1, 3)
        Me.toolActions.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.toolActions.Size = New System.Drawing.Size(1276, 37)
        Me.toolActions.TabIndex = 6
        Me.toolActions.Text = "ToolStrip1"
        '
        'btnAdd
        '
        Me.btnAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAdd.DropDownButtonWidth = 10
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(2, 1, 0, 2)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(39, 28)
        Me.btnAdd.Text = "Добавить"
        '
        'btnEdit
        '
        Me.btnEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEdit.Image = My.Resources.Resources.img_actionEDIT_24x24
        Me.btnEdit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(2, 1, 0, 2)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(28, 28)
        Me.btnEdit.Text = "Изменить"
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Image = My.Resources.Resources.img_actionDELETE_24x24
        Me.btnDelete.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(2, 1, 0, 2)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(28, 28)
        Me.btnDelete.Text = "Удалить"
        '
        'btnCopy
        '
        Me.btnCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCopy.Image = My.Resources.Resources.img_actionDUBLICATE_24x24
        Me.btnCopy.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCopy.Margin = New System.Windows.Forms.Padding(24, 1, 0, 2)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(28, 28)
        Me.btnCopy.Text = "Дублировать"
        '
        'btnAuthorization
        '
        Me.btnAuthorization.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAuthorization.Image = My.Resources.Resources.img_actionVERIFY_24x24
        Me.btnAuthorization.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAuthorization.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAuthorization.Margin = New System.Windows.Forms.Padding(24, 1, 0, 2)
        Me.btnAuthorization.Name = "btnAuthorization"
        Me.btnAuthorization.Size = New System.Drawing.Size(28, 28)
        Me.btnAuthorization.Text = "Авторизовать"
        '
        'btnCloseOpen
        '
        Me.btnCloseOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCloseOpen.Image = My.Resources.Resources.img_actionLOCK_24x24
        Me.btnCloseOpen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnCloseOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCloseOpen.Name = "btnCloseOpen"
        Me.btnCloseOpen.Size = New System.Drawing.Size(28, 28)
        Me.btnCloseOpen.Text = "Закрыть/открыть для редактирования"
        Me.btnCloseOpen.ToolTipText = "Закрыть/открыть для редактирования"
        '
        'btnView
        '
        Me.btnView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnView.Image = My.Resources.Resources.img_actionREPORT_24x24
        Me.btnView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnView.Margin = New System.Windows.Forms.Padding(24, 1, 0, 2)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(28, 28)
        Me.btnView.Text = "Просмотр"
        '
        'btnPrint
        '
        Me.btnPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPrint.Image = My.Resources.Resources.img_actionPRINT_24x24
        Me.btnPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(28, 28)
        Me.btnPrint.Text = "Печать"
        '
        'btnFind
        '
        Me.btnFind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFind.Image = My.Resources.Resources.img_actionFIND_24x24
        Me.btnFind.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnFind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFind.Margin = New System.Windows.Forms.Padding(24, 1, 0, 2)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(28, 28)
        Me.btnFind.Text = "Поиск"
        '
        'btnFilter
        '
        Me.btnFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFilter.Image = My.Resources.Resources.img_actionFILTER_24x24
        Me.btnFilter.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(37, 28)
        Me.btnFilter.Text = "Фильтр"
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.img_actionREFRESH_24x24
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(24, 1, 0, 2)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(28, 28)
        Me.btnRefresh.Text = "Обновить информацию"
        '
        'separatorCSV
        '
        Me.separatorCSV.Margin = New System.Windows.Forms.Padding(69, 0, 0, 0)
        Me.separatorCSV.Name = "separatorCSV"
        Me.separatorCSV.Size = New System.Drawing.Size(6, 31)
        '
        'btnCSVLoad
        '
        Me.btnCSVLoad.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCSVLoad.Image = My.Resources.Resources.img_mdiCSV_24x24
        Me.btnCSVLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCSVLoad.Name = "btnCSVLoad"
        Me.btnCSVLoad.Size = New System.Drawing.Size(40, 28)
        Me.btnCSVLoad.Text = "Загрузка информации из текстовых файлов"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.grbUK)
        Me.Panel2.Controls.Add(Me.grbResidents)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 147)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1276, 56)
        Me.Panel2.TabIndex = 8
        '
        'grbUK
        '
        Me.grbUK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbUK.Controls.Add(Me.btnFindUK)
        Me.grbUK.Controls.Add(Me.cmbUK)
        Me.grbUK.Location = New System.Drawing.Point(958, 5)
        Me.grbUK.Name = "grbUK"
        Me.grbUK.Size = New System.Drawing.Size(315, 47)
        Me.grbUK.TabIndex = 1
        Me.grbUK.TabStop = False
        Me.grbUK.Text = "Учтённые контракты (договоры) и ПС"
        '
        'btnFindUK
        '
        Me.btnFindUK.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindUK.Location = New System.Drawing.Point(282, 16)
        Me.btnFindUK.Name = "btnFindUK"
        Me.btnFindUK.Size = New System.Drawing.Size(27, 23)
        Me.btnFindUK.TabIndex = 3
        Me.btnFindUK.UseVisualStyleBackColor = True
        '
        'cmbUK
        '
        Me.cmbUK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbUK.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbUK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUK.FormattingEnabled = True
        Me.cmbUK.ItemHeight = 15
        Me.cmbUK.Location = New System.Drawing.Point(6, 17)
        Me.cmbUK.Name = "cmbUK"
        Me.cmbUK.Size = New System.Drawing.Size(270, 21)
        Me.cmbUK.TabIndex = 0
        '
        'grbResidents
        '
        Me.grbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbResidents.BackColor = System.Drawing.SystemColors.Control
        Me.grbResidents.Controls.Add(Me.btnFindResident)
        Me.grbResidents.Controls.Add(Me.cmbResidents)
        Me.grbResidents.Controls.Add(Me.cmbGroups)
        Me.grbResidents.Location = New System.Drawing.Point(4, 5)
        Me.grbResidents.Name = "grbResidents"
        Me.grbResidents.Size = New System.Drawing.Size(947, 47)
        Me.grbResidents.TabIndex = 0
        Me.grbResidents.TabStop = False
        Me.grbResidents.Text = "Клиенты Банка"
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(914, 16)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(27, 23)
        Me.btnFindResident.TabIndex = 2
        Me.btnFindResident.UseVisualStyleBackColor = True
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmbResidents.FormattingEnabled = True
        Me.cmbResidents.Location = New System.Drawing.Point(283, 17)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(625, 21)
        Me.cmbResidents.TabIndex = 1
        '
        'cmbGroups
        '
        Me.cmbGroups.DisplayMember = "GROUP_NAME"
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.FormattingEnabled = True
        Me.cmbGroups.Location = New System.Drawing.Point(7, 17)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(270, 21)
        Me.cmbGroups.TabIndex = 0
        Me.cmbGroups.ValueMember = "GROUP_ID"
        '
        'mnuVK_INFORMER
        '
        Me.mnuVK_INFORMER.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuVK_INFORMER_Show, Me.mnuVK_INF_Messages, Me.mnuTimerInterval})
        Me.mnuVK_INFORMER.Name = "mnuVK_INFORMER"
        Me.mnuVK_INFORMER.Size = New System.Drawing.Size(314, 70)
        '
        'mnuVK_INFORMER_Show
        '
        Me.mnuVK_INFORMER_Show.Image = CType(resources.GetObject("mnuVK_INFORMER_Show.Image"), System.Drawing.Image)
        Me.mnuVK_INFORMER_Show.Name = "mnuVK_INFORMER_Show"
        Me.mnuVK_INFORMER_Show.Size = New System.Drawing.Size(313, 22)
        Me.mnuVK_INFORMER_Show.Text = "Открыть Информер валютного контроля"
        '
        'mnuVK_INF_Messages
        '
        Me.mnuVK_INF_Messages.Image = CType(resources.GetObject("mnuVK_INF_Messages.Image"), System.Drawing.Image)
        Me.mnuVK_INF_Messages.Name = "mnuVK_INF_Messages"
        Me.mnuVK_INF_Messages.Size = New System.Drawing.Size(313, 22)
        Me.mnuVK_INF_Messages.Text = "Перечень информационных сообщений"
        '
        'mnuTimerInterval
        '
        Me.mnuTimerInterval.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuVK_INF_30m, Me.mnuVK_INF_1h, Me.mnuVK_INF_1h30m, Me.mnuVK_INF_3h})
        Me.mnuTimerInterval.Image = CType(resources.GetObject("mnuTimerInterval.Image"), System.Drawing.Image)
        Me.mnuTimerInterval.Name = "mnuTimerInterval"
        Me.mnuTimerInterval.Size = New System.Drawing.Size(313, 22)
        Me.mnuTimerInterval.Text = "Интервал обновления результатов анализа"
        '
        'mnuVK_INF_30m
        '
        Me.mnuVK_INF_30m.Name = "mnuVK_INF_30m"
        Me.mnuVK_INF_30m.Size = New System.Drawing.Size(154, 22)
        Me.mnuVK_INF_30m.Text = "30 минут"
        '
        'mnuVK_INF_1h
        '
        Me.mnuVK_INF_1h.Name = "mnuVK_INF_1h"
        Me.mnuVK_INF_1h.Size = New System.Drawing.Size(154, 22)
        Me.mnuVK_INF_1h.Text = "1 час"
        '
        'mnuVK_INF_1h30m
        '
        Me.mnuVK_INF_1h30m.Name = "mnuVK_INF_1h30m"
        Me.mnuVK_INF_1h30m.Size = New System.Drawing.Size(154, 22)
        Me.mnuVK_INF_1h30m.Text = "1 час 30 минут"
        '
        'mnuVK_INF_3h
        '
        Me.mnuVK_INF_3h.Checked = True
        Me.mnuVK_INF_3h.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuVK_INF_3h.Name = "mnuVK_INF_3h"
        Me.mnuVK_INF_3h.Size = New System.Drawing.Size(154, 22)
        Me.mnuVK_INF_3h.Text = "3 часа"
        '
        'niVK_INFORMER
        '
        Me.niVK_INFORMER.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Warning
        Me.niVK_INFORMER.BalloonTipText = "В информации документов валютного контроля найдены несоответствия"
        Me.niVK_INFORMER.BalloonTipTitle = "Валютный контроль"
        Me.niVK_INFORMER.ContextMenuStrip = Me.mnuVK_INFORMER
        Me.niVK_INFORMER.Icon = CType(resources.GetObject("niVK_INFORMER.Icon"), System.Drawing.Icon)
        Me.niVK_INFORMER.Text = "Несоответствия в информации документов валютного контроля"
        '
        'TimerVK_INFORMER
        '
        Me.TimerVK_INFORMER.Interval = 10800000
        '
        'FrmMainNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1276, 553)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.toolActions)
        Me.Controls.Add(Me.statusMain)
        Me.Controls.Add(Me.toolDocuments)
        Me.Controls.Add(Me.menuMain)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = My.Resources.Resources.ico_VK
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.menuMain
        Me.Name = "FrmMainNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Валютный контроль"
        Me.menuMain.ResumeLayout(False)
        Me.menuMain.PerformLayout()
        Me.toolDocuments.ResumeLayout(False)
        Me.toolDocuments.PerformLayout()
        Me.statusMain.ResumeLayout(False)
        Me.statusMain.PerformLayout()
        Me.toolActions.ResumeLayout(False)
        Me.toolActions.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.grbUK.ResumeLayout(False)
        Me.grbResidents.ResumeLayout(False)
        Me.mnuVK_INFORMER.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
