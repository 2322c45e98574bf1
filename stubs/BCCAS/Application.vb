' Stands in for the platform library BCCAS: the running program as the platform names it, and the names of the
' platform's programs. BCCAS.Application is a namespace, so that in files that import BCCAS (and perhaps
' System.Windows.Forms) "Application.DoEvents" and the like keep their Windows Forms meaning.
Imports System.Reflection

Namespace BCCAS.Application

    Public Module ApplicationFunctions
        Public Function GetName(type As ApplicationType) As String
            Select Case type
                Case ApplicationType.SubordinatedInstitutions : Return "Подчинённые учреждения"
                Case ApplicationType.RBD_Manager : Return "Менеджер РБД"
                Case Else : Return "BCCAS"
            End Select
        End Function

        Public Sub DoEvents()
            System.Windows.Forms.Application.DoEvents()
        End Sub

        ''' <summary>Closes the program's windows without asking them again (their FormClosing is not raised: the
        ''' program asks before it calls Exit); the message loop ends with its main window.</summary>
        Public Sub [Exit]()
            For Each window In System.Windows.Forms.Application.OpenForms.Cast(Of Form)().ToList()
                window.Dispose()
            Next
        End Sub

        Public ReadOnly Property OpenForms As FormCollection
            Get
                Return System.Windows.Forms.Application.OpenForms
            End Get
        End Property
    End Module

    ''' <summary>The running program (Current.Application is an instance of it; its members are shared).</summary>
    Public Class ApplicationInfo
        Private Shared ReadOnly _assembly As Assembly = If(Assembly.GetEntryAssembly(), Assembly.GetExecutingAssembly())

        Friend Sub New()
        End Sub

        Public Shared ReadOnly Property Code As String
            Get
                Return _assembly.GetName().Name
            End Get
        End Property

        Public Shared ReadOnly Property Name As String
            Get
                Dim product = _assembly.GetCustomAttribute(Of AssemblyProductAttribute)()
                If product Is Nothing OrElse String.IsNullOrEmpty(product.Product) Then Return Code
                Return product.Product
            End Get
        End Property

        Public Shared ReadOnly Property MainVersion As String
            Get
                Dim version As Version = _assembly.GetName().Version
                Return version.Major & "." & version.Minor
            End Get
        End Property

        Public Shared ReadOnly Property NameWithMainVersion As String
            Get
                Return Name & " " & MainVersion
            End Get
        End Property

        Public Shared Sub ShowAbout()
            MessageBox.Show(NameWithMainVersion & vbCrLf & "Версия " & _assembly.GetName().Version.ToString(), Name, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        Public Shared Sub ShowContacts()
            MessageBox.Show(NameWithMainVersion, Name, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        ''' <summary>As ApplicationFunctions.Exit.</summary>
        Public Shared Sub [Exit]()
            ApplicationFunctions.Exit()
        End Sub

        Public Shared Sub DoEvents()
            System.Windows.Forms.Application.DoEvents()
        End Sub

        Public Shared ReadOnly Property OpenForms As FormCollection
            Get
                Return System.Windows.Forms.Application.OpenForms
            End Get
        End Property
    End Class

End Namespace
