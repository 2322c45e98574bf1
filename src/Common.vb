' Holds process-wide state for the rest of the program: number-format separators taken from the
' current culture, a large set of writable path and flag fields, and read-only properties that
' forward to BCCAS objects. Being a partial module, everything here is shared without
' qualification across the project. None of the properties caches anything: each one reads
' BCCAS.Current or BCCAS.Configuration again on every access, so its value tracks whatever
' session, user or bank BCCAS reports at that moment. MsgError routes error dialogs through
' BCCAS.Message.
Imports System.Data.SqlClient

Partial Module Common

    ''' <summary>
    ''' The separators are those of the user's regional settings. The gPath fields below have no
    ''' initializer and stay Nothing until assigned, so code reading them must run after setup.
    ''' </summary>
    Public strDecimalSymbol As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
    ''' <summary>
    ''' Both separators are read once, when the module's fields are first initialized, so a culture
    ''' change made later in the process is not reflected here.
    ''' </summary>
    Public strDigitGroupingSymbol As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator
    ''' <summary>
    ''' All path fields are public and mutable, so any code may overwrite them; readers get whatever
    ''' value was assigned last.
    ''' </summary>
    Public gPathProtokol As String
    Public gPathF665 As String
    Public gPathF664 As String
    Public gPathF402 As String
    Public gPathCentralBank As String
    Public gPathTemp As String
    Public gPathQuery As String
    Public gPathIExplorer As String
    Public gPathToSELNEZO As String
    Public gPathFromSELNEZO As String
    Public gPathTemplate As String
    Public gPathLetters As String
    Public gPathToFTS As String
    Public gPathFromFTS As String
    Public gPathToVBKRequest As String
    Public gPathToVBKRequest_KA As String
    Public gPathToVBKRequest_ARJ As String
    Public gPathToESC4512U As String
    Public gPathToECC4512U As String
    Public gPathToESC4512U_KA_Secret As String
    Public gPathToECC4512U_KA_Secret As String
    Public gPathToESC4512U_ARJ As String
    Public gPathToECC4512U_ARJ As String
    Public gPathToESC4512U_UVED As String
    Public gPathToECC4512U_UVED As String
    Public gPathToESC4512U_KVIT As String
    Public gPathToECC4512U_KVIT As String
    Public gPathToESK4512U As String
    Public gPathToECK4512U As String
    Public gPathToESK4512U_KA_Secret As String
    Public gPathToECK4512U_KA_Secret As String
    Public gPathToESK4512U_ARJ As String
    Public gPathToECK4512U_ARJ As String
    Public gPathToESK4512U_UVED As String
    Public gPathToECK4512U_UVED As String
    Public gPathToESK4512U_KVIT As String
    Public gPathToECK4512U_KVIT As String
    Public gPathToFNS211PR As String
    Public gPathToFNS211PR_KA_Secret As String
    Public gPathToFNS211PR_ARJ As String
    Public gPathFromFNS211PR As String
    Public gPathToES4498U As String
    Public gPathToVBK4498U As String
    Public gPathToESPD4498U As String
    Public gPathToARJ4498U_VBK As String
    Public gPathToARJ4498U_ES As String
    Public gPathToARJ4498U_ESPD As String
    Public gPathToES4498U_IZV As String
    Public gPathToARJ_ES4498U_IZV As String
    Public gPathToARJ_VBK4498U_IZV As String
    Public gPathToARJ_ESPD4498U_IZV As String
    Public gPathFromFTS_1459PP_ARJ_EM As String
    Public gPathFromFTS_1459PP_EM As String
    Public gPathToFTS_1459PP_KVIT As String
    Public gPathToFTS_1459PP_KVIT_Secret As String
    Public gPathToFTS_1459PP_ARJ_KVIT As String
    Public gPathFromFTS_1459PP_UVED As String
    Public gPathFromFTS_347PP_ARJ_EM As String
    Public gPathFromFTS_347PP_EM As String
    Public gPathToFTS_347PP_KVIT As String
    Public gPathToFTS_347PP_KVIT_Secret As String
    Public gPathToFTS_347PP_ARJ_KVIT As String
    Public gPathFromFTS_347PP_UVED As String
    Public gPathStreamPrintPS_VBK As String
    Public gPathStreamPrintToOtherBank As String
    Public gPathClosePS_2557U As String
    Public gPathToES172U As String
    Public gPathToES172U_KA_Secret As String
    Public gPathToES172U_ARJ As String
    Public gPathToES172U_UVED As String
    Public gPathToES172U_KVIT As String
    Public gPathToZAPROS788P As String
    Public gPathToZAPROS788P_KA_Secret As String
    Public gPathToZAPROS788P_ARJ As String
    Public gPathToZAPROS788P_UVED As String
    Public gPathToZAPROS788P_DT As String
    Public gPathToES788P As String
    Public gPathToES788P_KA_Secret As String
    Public gPathToES788P_ARJ As String
    Public gPathToES788P_UVED As String
    Public gPathToES788P_KVIT As String
    Public sKOD As String

    ''' <summary>
    ''' Starts as True, and nothing in this module changes it.
    ''' </summary>
    Public gblnOnlyErrorToProt As Boolean = True

    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so Length checks and concatenation work
    ''' before any assignment.
    ''' </summary>
    Public gNameDOCFile As String = ""

    Public VK_INFORMER_ON As Boolean = True
    Public VK_INF_D_DETECTION As String = ""
    ''' <summary>
    ''' Kept as text, so a reader that needs a number must convert it; for example, CInt("3") gives
    ''' 3.
    ''' </summary>
    Public VK_INF_IntervalCheckUpdate As String = "3"

    ''' <summary>
    ''' Like every property below it, this has no backing field: each read queries BCCAS.Current
    ''' again, so two reads can differ if the current context changes between them.
    ''' </summary>
    Public ReadOnly Property gAppName As String
        Get
            Return BCCAS.Current.Application.Code
        End Get
    End Property
    Public ReadOnly Property gBaseDate As Date
        Get
            Return BCCAS.Current.Date
        End Get
    End Property
    Public ReadOnly Property gAppUserName As String
        Get
            Return BCCAS.Current.User.Login
        End Get
    End Property
    Public ReadOnly Property gUserNSet As String
        Get
            Return BCCAS.Current.User.NSet
        End Get
    End Property
    Public ReadOnly Property gUserName As String
        Get
            Return BCCAS.Current.User.Name
        End Get
    End Property
    Public ReadOnly Property gUserPrOpenClose As Boolean
        Get
            Return BCCAS.Current.User.CanOpenClose
        End Get
    End Property
    ''' <summary>
    ''' CStr turns the numeric setting into text, so a timeout of 30 comes back as "30" and numeric
    ''' callers must parse it again.
    ''' </summary>
    Public ReadOnly Property gConnectTimeout As String
        Get
            Return CStr(BCCAS.Current.Sql.Parameters.ConnectTimeout)
        End Get
    End Property
    ''' <summary>
    ''' Same conversion as gConnectTimeout, but taken from the execute timeout rather than the
    ''' connect timeout.
    ''' </summary>
    Public ReadOnly Property gCommandTimeout As String
        Get
            Return CStr(BCCAS.Current.Sql.Parameters.ExecuteTimeout)
        End Get
    End Property
    ''' <summary>
    ''' Reads BCCAS.Configuration rather than BCCAS.Current, so the result does not depend on the
    ''' signed-in session.
    ''' </summary>
    Public ReadOnly Property gAppBCCASPath As String
        Get
            Return BCCAS.Configuration.StartupPath
        End Get
    End Property
    ''' <summary>
    ''' Asks the configuration for the file registered under the BccasIni type and returns that file
    ''' reference as a string.
    ''' </summary>
    Public ReadOnly Property gBCCASSETFileName As String
        Get
            Return BCCAS.Configuration.GetFile(BCCAS.Configuration.Type.BccasIni)
        End Get
    End Property

    ''' <summary>
    ''' Despite the name, this returns a SqlConnection object, not a connection string; callers get
    ''' whatever connection BCCAS.Current.Sql holds at the time of the call.
    ''' </summary>
    Public ReadOnly Property gConString As SqlConnection
        Get
            Return BCCAS.Current.Sql.Connection
        End Get
    End Property
    ''' <summary>
    ''' Unlike most of the bank properties that follow, this one is typed Integer, so it can be used
    ''' in numeric comparisons without conversion.
    ''' </summary>
    Public ReadOnly Property gBANK_ID As Integer
        Get
            Return BCCAS.Current.Bank.ID
        End Get
    End Property

    Public ReadOnly Property gBankRegNumber As String
        Get
            Return BCCAS.Current.Bank.REGNB
        End Get
    End Property
    Public ReadOnly Property gBankOGRN As String
        Get
            Return BCCAS.Current.Bank.OGRN
        End Get
    End Property
    Public ReadOnly Property gBankName As String
        Get
            Return BCCAS.Current.Bank.FullName
        End Get
    End Property
    Public ReadOnly Property gBankName_S As String
        Get
            Return BCCAS.Current.Bank.ShortName
        End Get
    End Property
    Public ReadOnly Property gBankName_B As String
        Get
            Return BCCAS.Current.Bank.TradeName
        End Get
    End Property
    ''' <summary>
    ''' The bank name properties differ only in which BCCAS.Current.Bank member they read: FullName,
    ''' ShortName, TradeName or InternationalName.
    ''' </summary>
    Public ReadOnly Property gBankName_F As String
        Get
            Return BCCAS.Current.Bank.InternationalName
        End Get
    End Property
    Public ReadOnly Property gBankBIK As String
        Get
            Return BCCAS.Current.Bank.BIK
        End Get
    End Property
    Public ReadOnly Property gBankOKPO As String
        Get
            Return BCCAS.Current.Bank.OKPO
        End Get
    End Property
    Public ReadOnly Property gBankOKATO As String
        Get
            Return BCCAS.Current.Bank.OKATO
        End Get
    End Property
    ''' <summary>
    ''' Legal and postal addresses come from separate Bank members, so they can differ.
    ''' </summary>
    Public ReadOnly Property gBankAdres As String
        Get
            Return BCCAS.Current.Bank.LegalAddress
        End Get
    End Property
    Public ReadOnly Property gBankPostAdres As String
        Get
            Return BCCAS.Current.Bank.PostalAddress
        End Get
    End Property

    ''' <summary>
    ''' Header defaults to an empty string when omitted. CType converts whatever BCCAS.Message.Error
    ''' returns into MsgBoxResult, so callers can compare the result with MsgBoxResult members.
    ''' </summary>
    Public Function MsgError(ByVal Msg As String, Optional ByVal Header As String = "") As MsgBoxResult
        Return CType(BCCAS.Message.Error(Msg, Header), MsgBoxResult)
    End Function

End Module
