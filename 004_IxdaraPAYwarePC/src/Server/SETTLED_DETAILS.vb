' Maps an anonymous XML element onto a class with a single string, so the element's text is read
' into one property and written back out from it.
Imports System.ComponentModel

Namespace Server
<Serializable()> _
<System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.42")> _
<DesignerCategory("code")> _
<DebuggerStepThrough()> _
<System.Xml.Serialization.XmlType(AnonymousType:=True)> _
Public Class SETTLED_DETAILS

    Private valueField As String

    ''' <summary>
    ''' XmlText binds the property to the element's inner text, so text inside the element becomes
    ''' this value.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()> _
    Public Property SETTLED_DETAIL() As String
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            Me.valueField = value
        End Set
    End Property

End Class


End Namespace
