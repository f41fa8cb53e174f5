Imports System.Windows.Forms

Namespace AddIns
    Public Interface IAddInClient


        Sub Initialize()

        ''' <summary>
        ''' Activation returns a Windows Forms UserControl rather than a form or window.
        ''' </summary>
        Function Activate() As UserControl

        Function GetMenuText() As String

        Function GetDescription() As String

    End Interface

End Namespace
