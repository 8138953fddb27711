' Holds one public, module-wide Windows Forms Application field.
Imports System.Windows
Imports System.Reflection

Module ModuloStampe

#Region "Enum e Variabili"

    ''' <summary>
    ''' Module members are shared, so this is reachable unqualified project-wide.
    ''' </summary>
    Public program As System.Windows.Forms.Application

#End Region

End Module
