''' <summary>
''' Lets the user choose, for each operating mode (add, edit, authorize), which confirmation
''' messages and duplicate checks are switched on, and stores those choices in the settings file.
''' Each setting lives in a shared global string holding one digit whose bits mark the modes: 4 for
''' add, 2 for edit and 1 for authorize, so "6" means add and edit but not authorize. DefValueParam
''' copies the globals into the check boxes for the mode picked in cmbMode. btnSave_Click turns the
''' boxes back into digits through VK.CalcValueForSave, writes each digit to the ini file and then
''' copies it into its global. Load and every mode change refill the boxes from the globals, so
''' ticks that were not saved are lost when the mode switches.
''' </summary>
Public Class FrmTunerSPR_CONFIRMD
    ''' <summary>
    ''' FrmSender is optional, and only the exact text "FrmPD" changes how the form is built.
    ''' </summary>
    Public Sub New(Optional ByVal FrmSender As String = "")
        InitializeComponent()
        ' InitializeComponent has to run first so that TabDouble exists. When the caller is
        ' "FrmPD", the duplicate-check tab and the boxes on it are disposed and removed from the
        ' form. Any other sender, including the default, keeps the tab.
        If FrmSender = "FrmPD" Then TabDouble.Dispose()
    End Sub

#Region "Процедуры и функции"
    ''' <summary>
    ''' Sets every check box from its global digit string for the given mode. Each case lists
    ''' exactly the four digits from 0 to 7 that contain that mode's bit. Values are compared as
    ''' strings, so anything other than a single digit "0" to "7" (for example "8" or "10") leaves
    ''' the box cleared.
    ''' </summary>
    Private Sub DefValueParam(ByVal Mode As String)
        ' A mode string other than the three handled here matches no case, and the boxes keep
        ' whatever state they had.
        Select Case Mode
            ' Add mode tests bit 4, so the digits are 4, 5, 6 and 7. For example, "5" = 4 + 1
            ' ticks the box here and in AUTOR, but not in EDIT.
            Case "ADD"
                ' Every line pairs one global with one box using the same pattern. A new setting
                ' needs a matching line in all three cases and its own block in btnSave_Click.
                If blnTunerSPR_CONFIRMDViewMsgCHECK_D_END_PS = "4" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_END_PS = "5" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_END_PS = "6" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_END_PS = "7" Then chkViewMsgCHECK_D_END_PS.Checked = True Else chkViewMsgCHECK_D_END_PS.Checked = False
                If blnTunerSPR_CONFIRMDViewMsgCHECK_D_CLOSE_PS = "4" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_CLOSE_PS = "5" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_CLOSE_PS = "6" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_CLOSE_PS = "7" Then chkViewMsgCHECK_D_CLOSE_PS.Checked = True Else chkViewMsgCHECK_D_CLOSE_PS.Checked = False
                If blnTunerSPR_CONFIRMDViewMsgCHECK_SUMK_PS = "4" Or blnTunerSPR_CONFIRMDViewMsgCHECK_SUMK_PS = "5" Or blnTunerSPR_CONFIRMDViewMsgCHECK_SUMK_PS = "6" Or blnTunerSPR_CONFIRMDViewMsgCHECK_SUMK_PS = "7" Then chkViewMsgCHECK_SUMK_PS.Checked = True Else chkViewMsgCHECK_SUMK_PS.Checked = False
                If blnTunerSPR_CONFIRMDViewMsgCHECK_D_PS = "4" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_PS = "5" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_PS = "6" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_PS = "7" Then chkViewMsgCHECK_D_PS.Checked = True Else chkViewMsgCHECK_D_PS.Checked = False
                If blnTunerSPR_CONFIRMDDoublePS = "4" Or blnTunerSPR_CONFIRMDDoublePS = "5" Or blnTunerSPR_CONFIRMDDoublePS = "6" Or blnTunerSPR_CONFIRMDDoublePS = "7" Then chkViewMsgDoublePS.Checked = True Else chkViewMsgDoublePS.Checked = False
                If blnTunerSPR_CONFIRMDDoubleD_DOC = "4" Or blnTunerSPR_CONFIRMDDoubleD_DOC = "5" Or blnTunerSPR_CONFIRMDDoubleD_DOC = "6" Or blnTunerSPR_CONFIRMDDoubleD_DOC = "7" Then chkViewMsgDoubleD_DOC.Checked = True Else chkViewMsgDoubleD_DOC.Checked = False
                If blnTunerSPR_CONFIRMDDoubleKODD = "4" Or blnTunerSPR_CONFIRMDDoubleKODD = "5" Or blnTunerSPR_CONFIRMDDoubleKODD = "6" Or blnTunerSPR_CONFIRMDDoubleKODD = "7" Then chkViewMsgDoubleKODD.Checked = True Else chkViewMsgDoubleKODD.Checked = False
                If blnTunerSPR_CONFIRMDDoubleDIRECTION = "4" Or blnTunerSPR_CONFIRMDDoubleDIRECTION = "5" Or blnTunerSPR_CONFIRMDDoubleDIRECTION = "6" Or blnTunerSPR_CONFIRMDDoubleDIRECTION = "7" Then chkViewMsgDoubleDIRECTION.Checked = True Else chkViewMsgDoubleDIRECTION.Checked = False
                If blnTunerSPR_CONFIRMDDoubleN_GTD = "4" Or blnTunerSPR_CONFIRMDDoubleN_GTD = "5" Or blnTunerSPR_CONFIRMDDoubleN_GTD = "6" Or blnTunerSPR_CONFIRMDDoubleN_GTD = "7" Then chkViewMsgDoubleN_GTD.Checked = True Else chkViewMsgDoubleN_GTD.Checked = False
                If blnTunerSPR_CONFIRMDDoubleVALP = "4" Or blnTunerSPR_CONFIRMDDoubleVALP = "5" Or blnTunerSPR_CONFIRMDDoubleVALP = "6" Or blnTunerSPR_CONFIRMDDoubleVALP = "7" Then chkViewMsgDoubleVALP.Checked = True Else chkViewMsgDoubleVALP.Checked = False
                If blnTunerSPR_CONFIRMDDoubleSUMP = "4" Or blnTunerSPR_CONFIRMDDoubleSUMP = "5" Or blnTunerSPR_CONFIRMDDoubleSUMP = "6" Or blnTunerSPR_CONFIRMDDoubleSUMP = "7" Then chkViewMsgDoubleSUMP.Checked = True Else chkViewMsgDoubleSUMP.Checked = False
                If blnTunerSPR_CONFIRMDDoubleVALK = "4" Or blnTunerSPR_CONFIRMDDoubleVALK = "5" Or blnTunerSPR_CONFIRMDDoubleVALK = "6" Or blnTunerSPR_CONFIRMDDoubleVALK = "7" Then chkViewMsgDoubleVALK.Checked = True Else chkViewMsgDoubleVALK.Checked = False
                If blnTunerSPR_CONFIRMDDoubleSUMK = "4" Or blnTunerSPR_CONFIRMDDoubleSUMK = "5" Or blnTunerSPR_CONFIRMDDoubleSUMK = "6" Or blnTunerSPR_CONFIRMDDoubleSUMK = "7" Then chkViewMsgDoubleSUMK.Checked = True Else chkViewMsgDoubleSUMK.Checked = False
                If blnTunerSPR_CONFIRMDViewMsgPR_NOT_CALC = "4" Or blnTunerSPR_CONFIRMDViewMsgPR_NOT_CALC = "5" Or blnTunerSPR_CONFIRMDViewMsgPR_NOT_CALC = "6" Or blnTunerSPR_CONFIRMDViewMsgPR_NOT_CALC = "7" Then chkViewMsgPR_NOT_CALC.Checked = True Else chkViewMsgPR_NOT_CALC.Checked = False
            ' Edit mode tests bit 2, so the digits are 2, 3, 6 and 7. For example, "3" = 2 + 1
            ' ticks the box here and in AUTOR, but not in ADD.
            Case "EDIT"
                If blnTunerSPR_CONFIRMDViewMsgCHECK_D_END_PS = "2" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_END_PS = "3" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_END_PS = "6" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_END_PS = "7" Then chkViewMsgCHECK_D_END_PS.Checked = True Else chkViewMsgCHECK_D_END_PS.Checked = False
                If blnTunerSPR_CONFIRMDViewMsgCHECK_D_CLOSE_PS = "2" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_CLOSE_PS = "3" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_CLOSE_PS = "6" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_CLOSE_PS = "7" Then chkViewMsgCHECK_D_CLOSE_PS.Checked = True Else chkViewMsgCHECK_D_CLOSE_PS.Checked = False
                If blnTunerSPR_CONFIRMDViewMsgCHECK_SUMK_PS = "2" Or blnTunerSPR_CONFIRMDViewMsgCHECK_SUMK_PS = "3" Or blnTunerSPR_CONFIRMDViewMsgCHECK_SUMK_PS = "6" Or blnTunerSPR_CONFIRMDViewMsgCHECK_SUMK_PS = "7" Then chkViewMsgCHECK_SUMK_PS.Checked = True Else chkViewMsgCHECK_SUMK_PS.Checked = False
                If blnTunerSPR_CONFIRMDViewMsgCHECK_D_PS = "2" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_PS = "3" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_PS = "6" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_PS = "7" Then chkViewMsgCHECK_D_PS.Checked = True Else chkViewMsgCHECK_D_PS.Checked = False
                If blnTunerSPR_CONFIRMDDoublePS = "2" Or blnTunerSPR_CONFIRMDDoublePS = "3" Or blnTunerSPR_CONFIRMDDoublePS = "6" Or blnTunerSPR_CONFIRMDDoublePS = "7" Then chkViewMsgDoublePS.Checked = True Else chkViewMsgDoublePS.Checked = False
                If blnTunerSPR_CONFIRMDDoubleD_DOC = "2" Or blnTunerSPR_CONFIRMDDoubleD_DOC = "3" Or blnTunerSPR_CONFIRMDDoubleD_DOC = "6" Or blnTunerSPR_CONFIRMDDoubleD_DOC = "7" Then chkViewMsgDoubleD_DOC.Checked = True Else chkViewMsgDoubleD_DOC.Checked = False
                If blnTunerSPR_CONFIRMDDoubleKODD = "2" Or blnTunerSPR_CONFIRMDDoubleKODD = "3" Or blnTunerSPR_CONFIRMDDoubleKODD = "6" Or blnTunerSPR_CONFIRMDDoubleKODD = "7" Then chkViewMsgDoubleKODD.Checked = True Else chkViewMsgDoubleKODD.Checked = False
                If blnTunerSPR_CONFIRMDDoubleDIRECTION = "2" Or blnTunerSPR_CONFIRMDDoubleDIRECTION = "3" Or blnTunerSPR_CONFIRMDDoubleDIRECTION = "6" Or blnTunerSPR_CONFIRMDDoubleDIRECTION = "7" Then chkViewMsgDoubleDIRECTION.Checked = True Else chkViewMsgDoubleDIRECTION.Checked = False
                If blnTunerSPR_CONFIRMDDoubleN_GTD = "2" Or blnTunerSPR_CONFIRMDDoubleN_GTD = "3" Or blnTunerSPR_CONFIRMDDoubleN_GTD = "6" Or blnTunerSPR_CONFIRMDDoubleN_GTD = "7" Then chkViewMsgDoubleN_GTD.Checked = True Else chkViewMsgDoubleN_GTD.Checked = False
                If blnTunerSPR_CONFIRMDDoubleVALP = "2" Or blnTunerSPR_CONFIRMDDoubleVALP = "3" Or blnTunerSPR_CONFIRMDDoubleVALP = "6" Or blnTunerSPR_CONFIRMDDoubleVALP = "7" Then chkViewMsgDoubleVALP.Checked = True Else chkViewMsgDoubleVALP.Checked = False
                If blnTunerSPR_CONFIRMDDoubleSUMP = "2" Or blnTunerSPR_CONFIRMDDoubleSUMP = "3" Or blnTunerSPR_CONFIRMDDoubleSUMP = "6" Or blnTunerSPR_CONFIRMDDoubleSUMP = "7" Then chkViewMsgDoubleSUMP.Checked = True Else chkViewMsgDoubleSUMP.Checked = False
                If blnTunerSPR_CONFIRMDDoubleVALK = "2" Or blnTunerSPR_CONFIRMDDoubleVALK = "3" Or blnTunerSPR_CONFIRMDDoubleVALK = "6" Or blnTunerSPR_CONFIRMDDoubleVALK = "7" Then chkViewMsgDoubleVALK.Checked = True Else chkViewMsgDoubleVALK.Checked = False
                If blnTunerSPR_CONFIRMDDoubleSUMK = "2" Or blnTunerSPR_CONFIRMDDoubleSUMK = "3" Or blnTunerSPR_CONFIRMDDoubleSUMK = "6" Or blnTunerSPR_CONFIRMDDoubleSUMK = "7" Then chkViewMsgDoubleSUMK.Checked = True Else chkViewMsgDoubleSUMK.Checked = False
                If blnTunerSPR_CONFIRMDViewMsgPR_NOT_CALC = "2" Or blnTunerSPR_CONFIRMDViewMsgPR_NOT_CALC = "3" Or blnTunerSPR_CONFIRMDViewMsgPR_NOT_CALC = "6" Or blnTunerSPR_CONFIRMDViewMsgPR_NOT_CALC = "7" Then chkViewMsgPR_NOT_CALC.Checked = True Else chkViewMsgPR_NOT_CALC.Checked = False
            ' Authorize mode tests bit 1, which means the odd digits. They are listed as 1, 5, 3,
            ' 7, but the set is the same as 1, 3, 5, 7.
            Case "AUTOR"
                If blnTunerSPR_CONFIRMDViewMsgCHECK_D_END_PS = "1" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_END_PS = "5" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_END_PS = "3" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_END_PS = "7" Then chkViewMsgCHECK_D_END_PS.Checked = True Else chkViewMsgCHECK_D_END_PS.Checked = False
                If blnTunerSPR_CONFIRMDViewMsgCHECK_D_CLOSE_PS = "1" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_CLOSE_PS = "5" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_CLOSE_PS = "3" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_CLOSE_PS = "7" Then chkViewMsgCHECK_D_CLOSE_PS.Checked = True Else chkViewMsgCHECK_D_CLOSE_PS.Checked = False
                If blnTunerSPR_CONFIRMDViewMsgCHECK_SUMK_PS = "1" Or blnTunerSPR_CONFIRMDViewMsgCHECK_SUMK_PS = "5" Or blnTunerSPR_CONFIRMDViewMsgCHECK_SUMK_PS = "3" Or blnTunerSPR_CONFIRMDViewMsgCHECK_SUMK_PS = "7" Then chkViewMsgCHECK_SUMK_PS.Checked = True Else chkViewMsgCHECK_SUMK_PS.Checked = False
                If blnTunerSPR_CONFIRMDViewMsgCHECK_D_PS = "1" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_PS = "5" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_PS = "3" Or blnTunerSPR_CONFIRMDViewMsgCHECK_D_PS = "7" Then chkViewMsgCHECK_D_PS.Checked = True Else chkViewMsgCHECK_D_PS.Checked = False
                If blnTunerSPR_CONFIRMDDoublePS = "1" Or blnTunerSPR_CONFIRMDDoublePS = "5" Or blnTunerSPR_CONFIRMDDoublePS = "3" Or blnTunerSPR_CONFIRMDDoublePS = "7" Then chkViewMsgDoublePS.Checked = True Else chkViewMsgDoublePS.Checked = False
                If blnTunerSPR_CONFIRMDDoubleD_DOC = "1" Or blnTunerSPR_CONFIRMDDoubleD_DOC = "5" Or blnTunerSPR_CONFIRMDDoubleD_DOC = "3" Or blnTunerSPR_CONFIRMDDoubleD_DOC = "7" Then chkViewMsgDoubleD_DOC.Checked = True Else chkViewMsgDoubleD_DOC.Checked = False
                If blnTunerSPR_CONFIRMDDoubleKODD = "1" Or blnTunerSPR_CONFIRMDDoubleKODD = "5" Or blnTunerSPR_CONFIRMDDoubleKODD = "3" Or blnTunerSPR_CONFIRMDDoubleKODD = "7" Then chkViewMsgDoubleKODD.Checked = True Else chkViewMsgDoubleKODD.Checked = False
                If blnTunerSPR_CONFIRMDDoubleDIRECTION = "1" Or blnTunerSPR_CONFIRMDDoubleDIRECTION = "5" Or blnTunerSPR_CONFIRMDDoubleDIRECTION = "3" Or blnTunerSPR_CONFIRMDDoubleDIRECTION = "7" Then chkViewMsgDoubleDIRECTION.Checked = True Else chkViewMsgDoubleDIRECTION.Checked = False
                If blnTunerSPR_CONFIRMDDoubleN_GTD = "1" Or blnTunerSPR_CONFIRMDDoubleN_GTD = "5" Or blnTunerSPR_CONFIRMDDoubleN_GTD = "3" Or blnTunerSPR_CONFIRMDDoubleN_GTD = "7" Then chkViewMsgDoubleN_GTD.Checked = True Else chkViewMsgDoubleN_GTD.Checked = False
                If blnTunerSPR_CONFIRMDDoubleVALP = "1" Or blnTunerSPR_CONFIRMDDoubleVALP = "5" Or blnTunerSPR_CONFIRMDDoubleVALP = "3" Or blnTunerSPR_CONFIRMDDoubleVALP = "7" Then chkViewMsgDoubleVALP.Checked = True Else chkViewMsgDoubleVALP.Checked = False
                If blnTunerSPR_CONFIRMDDoubleSUMP = "1" Or blnTunerSPR_CONFIRMDDoubleSUMP = "5" Or blnTunerSPR_CONFIRMDDoubleSUMP = "3" Or blnTunerSPR_CONFIRMDDoubleSUMP = "7" Then chkViewMsgDoubleSUMP.Checked = True Else chkViewMsgDoubleSUMP.Checked = False
                If blnTunerSPR_CONFIRMDDoubleVALK = "1" Or blnTunerSPR_CONFIRMDDoubleVALK = "5" Or blnTunerSPR_CONFIRMDDoubleVALK = "3" Or blnTunerSPR_CONFIRMDDoubleVALK = "7" Then chkViewMsgDoubleVALK.Checked = True Else chkViewMsgDoubleVALK.Checked = False
                If blnTunerSPR_CONFIRMDDoubleSUMK = "1" Or blnTunerSPR_CONFIRMDDoubleSUMK = "5" Or blnTunerSPR_CONFIRMDDoubleSUMK = "3" Or blnTunerSPR_CONFIRMDDoubleSUMK = "7" Then chkViewMsgDoubleSUMK.Checked = True Else chkViewMsgDoubleSUMK.Checked = False
                If blnTunerSPR_CONFIRMDViewMsgPR_NOT_CALC = "1" Or blnTunerSPR_CONFIRMDViewMsgPR_NOT_CALC = "5" Or blnTunerSPR_CONFIRMDViewMsgPR_NOT_CALC = "3" Or blnTunerSPR_CONFIRMDViewMsgPR_NOT_CALC = "7" Then chkViewMsgPR_NOT_CALC.Checked = True Else chkViewMsgPR_NOT_CALC.Checked = False
        End Select

    End Sub
#End Region


    Private Sub FrmTunerSPR_CONFIRMD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Audit users can open the form and switch modes to view the settings, but they cannot
        ' save.
        If BCCAS.Current.User.IsAUDIT Then btnSave.Enabled = False
        ' Index 0 stands for add mode in both the save handler and the mode-change handler below.
        cmbMode.SelectedIndex = 0
        TabTuner.SelectedTab = TabMsg
        ' This explicit call fills the boxes even when setting the index raised no
        ' SelectedIndexChanged, for example when the index was already 0.
        Call DefValueParam("ADD")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim strValue As String = ""
        Dim strMode As String = ""

        ' The mapping from index to mode name must stay the same as in
        ' cmbMode_SelectedIndexChanged and must match the case names in DefValueParam.
        Select Case cmbMode.SelectedIndex()
            Case 0 : strMode = "ADD" 'Режим добавления
            Case 1 : strMode = "EDIT" 'Режим коррекции
            Case 2 : strMode = "AUTOR" 'Режим авторизации
        End Select

        ' Each block works the same way. It passes the mode, the box state and the stored digit to
        ' VK.CalcValueForSave, writes the result under its ini key, and only then updates the
        ' global. If a write throws, the settings before it stay written and updated, nothing is
        ' rolled back, and the settings after it are left untouched.
        Try
            strValue = VK.CalcValueForSave(strMode, chkViewMsgCHECK_D_END_PS.Checked, blnTunerSPR_CONFIRMDViewMsgCHECK_D_END_PS)
            SetPrivateIni(gAppName, "TUNER_SPR_CONFIRMD_MSG_CHECK_D_END_PS", strValue, gBCCASSETFileName)
            ' Keeping the global in step with the file means that switching cmbMode after saving
            ' shows the saved value without reading the file again.
            blnTunerSPR_CONFIRMDViewMsgCHECK_D_END_PS = strValue

            strValue = VK.CalcValueForSave(strMode, chkViewMsgCHECK_D_CLOSE_PS.Checked, blnTunerSPR_CONFIRMDViewMsgCHECK_D_CLOSE_PS)
            SetPrivateIni(gAppName, "TUNER_SPR_CONFIRMD_MSG_CHECK_D_CLOSE_PS", strValue, gBCCASSETFileName)
            blnTunerSPR_CONFIRMDViewMsgCHECK_D_CLOSE_PS = strValue

            strValue = VK.CalcValueForSave(strMode, chkViewMsgCHECK_SUMK_PS.Checked, blnTunerSPR_CONFIRMDViewMsgCHECK_SUMK_PS)
            SetPrivateIni(gAppName, "TUNER_SPR_CONFIRMD_MSG_CHECK_SUMK_PS", strValue, gBCCASSETFileName)
            blnTunerSPR_CONFIRMDViewMsgCHECK_SUMK_PS = strValue

            strValue = VK.CalcValueForSave(strMode, chkViewMsgCHECK_D_PS.Checked, blnTunerSPR_CONFIRMDViewMsgCHECK_D_PS)
            SetPrivateIni(gAppName, "TUNER_SPR_CONFIRMD_MSG_CHECK_D_PS", strValue, gBCCASSETFileName)
            blnTunerSPR_CONFIRMDViewMsgCHECK_D_PS = strValue

            ' The ini key is spelled MSG_CHECK_PR_NOT_CALC, unlike the name of its global. Search
            ' by the key text when tracing where this setting is read.
            strValue = VK.CalcValueForSave(strMode, chkViewMsgPR_NOT_CALC.Checked, blnTunerSPR_CONFIRMDViewMsgPR_NOT_CALC)
            SetPrivateIni(gAppName, "TUNER_SPR_CONFIRMD_MSG_CHECK_PR_NOT_CALC", strValue, gBCCASSETFileName)
            blnTunerSPR_CONFIRMDViewMsgPR_NOT_CALC = strValue

            ' From this block onward, the settings come from the boxes on the duplicate-check tab,
            ' using the same compute, write and assign order.
            strValue = VK.CalcValueForSave(strMode, chkViewMsgDoublePS.Checked, blnTunerSPR_CONFIRMDDoublePS)
            SetPrivateIni(gAppName, "TUNER_SPR_CONFIRMD_DOUBLE_CHECK_PS", strValue, gBCCASSETFileName)
            blnTunerSPR_CONFIRMDDoublePS = strValue

            strValue = VK.CalcValueForSave(strMode, chkViewMsgDoubleD_DOC.Checked, blnTunerSPR_CONFIRMDDoubleD_DOC)
            SetPrivateIni(gAppName, "TUNER_SPR_CONFIRMD_DOUBLE_CHECK_D_DOC", strValue, gBCCASSETFileName)
            blnTunerSPR_CONFIRMDDoubleD_DOC = strValue

            strValue = VK.CalcValueForSave(strMode, chkViewMsgDoubleKODD.Checked, blnTunerSPR_CONFIRMDDoubleKODD)
            SetPrivateIni(gAppName, "TUNER_SPR_CONFIRMD_DOUBLE_CHECK_KODD", strValue, gBCCASSETFileName)
            blnTunerSPR_CONFIRMDDoubleKODD = strValue

            strValue = VK.CalcValueForSave(strMode, chkViewMsgDoubleDIRECTION.Checked, blnTunerSPR_CONFIRMDDoubleDIRECTION)
            SetPrivateIni(gAppName, "TUNER_SPR_CONFIRMD_DOUBLE_CHECK_DIRECTION", strValue, gBCCASSETFileName)
            blnTunerSPR_CONFIRMDDoubleDIRECTION = strValue

            strValue = VK.CalcValueForSave(strMode, chkViewMsgDoubleN_GTD.Checked, blnTunerSPR_CONFIRMDDoubleN_GTD)
            SetPrivateIni(gAppName, "TUNER_SPR_CONFIRMD_DOUBLE_CHECK_N_GTD", strValue, gBCCASSETFileName)
            blnTunerSPR_CONFIRMDDoubleN_GTD = strValue

            strValue = VK.CalcValueForSave(strMode, chkViewMsgDoubleVALP.Checked, blnTunerSPR_CONFIRMDDoubleVALP)
            SetPrivateIni(gAppName, "TUNER_SPR_CONFIRMD_DOUBLE_CHECK_VALP", strValue, gBCCASSETFileName)
            blnTunerSPR_CONFIRMDDoubleVALP = strValue

            strValue = VK.CalcValueForSave(strMode, chkViewMsgDoubleSUMP.Checked, blnTunerSPR_CONFIRMDDoubleSUMP)
            SetPrivateIni(gAppName, "TUNER_SPR_CONFIRMD_DOUBLE_CHECK_SUMP", strValue, gBCCASSETFileName)
            blnTunerSPR_CONFIRMDDoubleSUMP = strValue

            strValue = VK.CalcValueForSave(strMode, chkViewMsgDoubleVALK.Checked, blnTunerSPR_CONFIRMDDoubleVALK)
            SetPrivateIni(gAppName, "TUNER_SPR_CONFIRMD_DOUBLE_CHECK_VALK", strValue, gBCCASSETFileName)
            blnTunerSPR_CONFIRMDDoubleVALK = strValue

            strValue = VK.CalcValueForSave(strMode, chkViewMsgDoubleSUMK.Checked, blnTunerSPR_CONFIRMDDoubleSUMK)
            SetPrivateIni(gAppName, "TUNER_SPR_CONFIRMD_DOUBLE_CHECK_SUMK", strValue, gBCCASSETFileName)
            blnTunerSPR_CONFIRMDDoubleSUMK = strValue

            ' This message is reached only after all fourteen settings have been written. It names
            ' the mode using the combo box text.
            MsgBox("Настройки для режима """ & cmbMode.Text.Trim & """ сохранены.", vbInformation, Text)
        Catch ex As Exception
            Beep()
            ' The message shows the settings file path and the full exception text. Any settings
            ' processed before the failure have already been written and assigned.
            MsgBox("Ошибка записи информации в файл " & vbNewLine & gBCCASSETFileName & vbNewLine & ex.ToString, vbExclamation, "Сообщение об ошибке")
        End Try
    End Sub

    Private Sub btnHelp_TunerSPR_CONFIRMDCheckSUMK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp_TunerSPR_CONFIRMDCheckSUMK.Click
        ' Opens the help page for the SUMK check by its file name through VK.ViewHelp.
        VK.ViewHelp("TuneSPR_CONFIRMDCheckSUMK.htm")
    End Sub

    Private Sub cmbMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMode.SelectedIndexChanged
        ' A mode change reloads the boxes from the globals, so any ticks changed under the
        ' previous mode and not saved are discarded. An index outside 0 to 2 leaves the boxes as
        ' they are.
        Select Case cmbMode.SelectedIndex()
            Case 0 : Call DefValueParam("ADD") 'Режим добавления
            Case 1 : Call DefValueParam("EDIT") 'Режим коррекции
            Case 2 : Call DefValueParam("AUTOR") 'Режим авторизации
        End Select
    End Sub
End Class
