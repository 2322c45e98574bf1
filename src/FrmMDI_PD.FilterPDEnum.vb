' Declares a bit-flag enumeration nested in the MDI form, whose values combine with Or into one
' set of filter conditions.
Imports System
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports ELSANOR.Login
Imports System.Drawing.Printing
Imports System.Security.Permissions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Shared.JsonSerializer
Imports CrystalDecisions.CrystalReports

Imports ELSANOR.MDI

Partial Public Class FrmMDI_PD
    Inherits System.Windows.Forms.Form
    Implements MDI.IMDI
    <Flags()> Enum FilterPD
        All = 0
        ''' <summary>
        ''' All and No both equal zero, so either one means no flag bit is set.
        ''' </summary>
        No = All
        Contract = 2
        CurrentContract = 4
        CurrentContractNpp = 8

        UK = 16
        CurrentUK = 32

        ContractType1 = 64
        ContractType2 = 128
        ContractType3 = 256
        ContractType4 = 512
        ContractType5 = 1024
        ContractType6 = 2048
        ContractType9 = 4096

        ''' <summary>
        ''' Combines types 1, 2, 3, 4 and 9: 64+128+256+512+4096 = 5056.
        ''' </summary>
        ContractType12349 = 5056
        ''' <summary>
        ''' Combines types 5 and 6: 1024+2048 = 3072.
        ''' </summary>
        ContractType56 = 3072
        ''' <summary>
        ''' Equals 5056+3072 = 8128, every contract-type flag at once.
        ''' </summary>
        ContractType1234569 = 8128
        InSPD = 8192
        OutSPD = 16384
        NoAuthorise = 32768
    End Enum

End Class
