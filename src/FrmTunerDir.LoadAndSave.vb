' Shows and stores the program's working directory settings. The Load handler opens the form on
' the directory tab and copies a long run of global path values into matching text boxes, grouped
' by exchange type. The save button first runs CheckPathWorkDir and calls SavePathWorkDir(False)
' only when that check returns True. Adding a path setting to this form means adding its
' assignment line in the Load handler.
Partial Public Class FrmTunerDir
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wired by Handles MyBase.Load, so it runs when the form is first loaded, before it is shown;
    ''' the method name plays no part in the binding.
    ''' </summary>
    Private Sub FrmTuner_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Sets the starting tab in code, so the form opens on tabDirCB whatever tab the designer
        ' left selected.
        tabTuner.SelectedTab = tabDirCB

        ' Text boxes take the global values as they stand at load time; a global that is Nothing
        ' shows as an empty box, since TextBox.Text turns Nothing into an empty string.
        tbPathProtokol.Text = gPathProtokol
        tbPathF665.Text = gPathF665
        tbPathF664.Text = gPathF664
        tbPathF402.Text = gPathF402
        tbPathCentralBank.Text = gPathCentralBank
        tbPathTemp.Text = gPathTemp
        tbPathQuery.Text = gPathQuery
        tbPathToSELNEZO.Text = gPathToSELNEZO
        tbPathFromSELNEZO.Text = gPathFromSELNEZO
        tbPathTemplate.Text = gPathTemplate
        tbPathLetters.Text = gPathLetters

        ' Paired ESC and ECC settings follow, with their KA_Secret, ARJ, UVED and KVIT folders,
        ' one text box per global.
        tbPathToESC4512U.Text = gPathToESC4512U
        tbPathToECC4512U.Text = gPathToECC4512U
        tbPathToESC4512U_KA_Secret.Text = gPathToESC4512U_KA_Secret
        tbPathToECC4512U_KA_Secret.Text = gPathToECC4512U_KA_Secret
        tbPathToESC4512U_ARJ.Text = gPathToESC4512U_ARJ
        tbPathToECC4512U_ARJ.Text = gPathToECC4512U_ARJ
        tbPathToESC4512U_UVED.Text = gPathToESC4512U_UVED
        tbPathToECC4512U_UVED.Text = gPathToECC4512U_UVED
        tbPathToESC4512U_KVIT.Text = gPathToESC4512U_KVIT
        tbPathToECC4512U_KVIT.Text = gPathToECC4512U_KVIT

        ' Same layout as the block above, for the ESK and ECK variants.
        tbPathToESK4512U.Text = gPathToESK4512U
        tbPathToECK4512U.Text = gPathToECK4512U
        tbPathToESK4512U_KA_Secret.Text = gPathToESK4512U_KA_Secret
        tbPathToECK4512U_KA_Secret.Text = gPathToECK4512U_KA_Secret
        tbPathToESK4512U_ARJ.Text = gPathToESK4512U_ARJ
        tbPathToECK4512U_ARJ.Text = gPathToECK4512U_ARJ
        tbPathToESK4512U_UVED.Text = gPathToESK4512U_UVED
        tbPathToECK4512U_UVED.Text = gPathToECK4512U_UVED
        tbPathToESK4512U_KVIT.Text = gPathToESK4512U_KVIT
        tbPathToECK4512U_KVIT.Text = gPathToECK4512U_KVIT

        ' Two groups of six in identical order, 1459PP then 347PP: ARJ_EM and EM from FTS, KVIT,
        ' KVIT_Secret and ARJ_KVIT to FTS, then UVED from FTS.
        tbPathFromFTS_1459PP_ARJ_EM.Text = gPathFromFTS_1459PP_ARJ_EM
        tbPathFromFTS_1459PP_EM.Text = gPathFromFTS_1459PP_EM
        tbPathToFTS_1459PP_KVIT.Text = gPathToFTS_1459PP_KVIT
        tbPathToFTS_1459PP_KVIT_Secret.Text = gPathToFTS_1459PP_KVIT_Secret
        tbPathToFTS_1459PP_ARJ_KVIT.Text = gPathToFTS_1459PP_ARJ_KVIT
        tbPathFromFTS_1459PP_UVED.Text = gPathFromFTS_1459PP_UVED

        tbPathFromFTS_347PP_ARJ_EM.Text = gPathFromFTS_347PP_ARJ_EM
        tbPathFromFTS_347PP_EM.Text = gPathFromFTS_347PP_EM
        tbPathToFTS_347PP_KVIT.Text = gPathToFTS_347PP_KVIT
        tbPathToFTS_347PP_KVIT_Secret.Text = gPathToFTS_347PP_KVIT_Secret
        tbPathToFTS_347PP_ARJ_KVIT.Text = gPathToFTS_347PP_ARJ_KVIT
        tbPathFromFTS_347PP_UVED.Text = gPathFromFTS_347PP_UVED

        tbPathToFNS211PR.Text = gPathToFNS211PR
        tbPathToFNS211PR_KA_Secret.Text = gPathToFNS211PR_KA_Secret
        tbPathToFNS211PR_ARJ.Text = gPathToFNS211PR_ARJ
        tbPathFromFNS211PR.Text = gPathFromFNS211PR

        tbPathToVBKRequest.Text = gPathToVBKRequest
        tbPathToVBKRequest_KA.Text = gPathToVBKRequest_KA
        tbPathToVBKRequest_ARJ.Text = gPathToVBKRequest_ARJ

        ' Base 4498U folders come first and the three ARJ_*_IZV folders last.
        tbPathToES4498U.Text = gPathToES4498U
        tbPathToVBK4498U.Text = gPathToVBK4498U
        tbPathToESPD4498U.Text = gPathToESPD4498U
        tbPathToARJ4498U_VBK.Text = gPathToARJ4498U_VBK
        tbPathToARJ4498U_ES.Text = gPathToARJ4498U_ES
        tbPathToARJ4498U_ESPD.Text = gPathToARJ4498U_ESPD
        tbPathToES4498U_IZV.Text = gPathToES4498U_IZV
        tbPathToARJ_ES4498U_IZV.Text = gPathToARJ_ES4498U_IZV
        tbPathToARJ_VBK4498U_IZV.Text = gPathToARJ_VBK4498U_IZV
        tbPathToARJ_ESPD4498U_IZV.Text = gPathToARJ_ESPD4498U_IZV

        tbPathToES172U.Text = gPathToES172U
        tbPathToES172U_KA_Secret.Text = gPathToES172U_KA_Secret
        tbPathToES172U_ARJ.Text = gPathToES172U_ARJ
        tbPathToES172U_UVED.Text = gPathToES172U_UVED
        tbPathToES172U_KVIT.Text = gPathToES172U_KVIT

        tbPathToZAPROS788P.Text = gPathToZAPROS788P
        tbPathToZAPROS788P_KA_Secret.Text = gPathToZAPROS788P_KA_Secret
        tbPathToZAPROS788P_ARJ.Text = gPathToZAPROS788P_ARJ
        tbPathToZAPROS788P_UVED.Text = gPathToZAPROS788P_UVED
        tbPathToZAPROS788P_DT.Text = gPathToZAPROS788P_DT

        ' Same five-folder pattern as the 172U block, for 788P.
        tbPathToES788P.Text = gPathToES788P
        tbPathToES788P_KA_Secret.Text = gPathToES788P_KA_Secret
        tbPathToES788P_ARJ.Text = gPathToES788P_ARJ
        tbPathToES788P_UVED.Text = gPathToES788P_UVED
        tbPathToES788P_KVIT.Text = gPathToES788P_KVIT
    End Sub

    ''' <summary>
    ''' The handler itself writes no globals and shows no message; whatever gets stored depends on
    ''' the two routines it calls.
    ''' </summary>
    Private Sub btnSavePathDir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSavePathDir.Click
        ' When the check returns False, the handler exits without saving.
        If CheckPathWorkDir() Then ' Проверка наличия каталогов для работы
            SavePathWorkDir(False)
        End If
    End Sub
End Class
