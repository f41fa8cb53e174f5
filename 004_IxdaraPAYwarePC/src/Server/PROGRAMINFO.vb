' Holds a flat set of product, company and branding settings as strings, shaped for XmlSerializer
' under the XML type name PROGRAMINFO. Each value lives in a private field behind a matching
' public property with no checks, so any string, including null, is stored and returned unchanged.
' The properties carry no XML mapping attributes, so each one maps to a child element named
' exactly like the property. Renaming a property therefore changes the XML it reads and writes.
#Region "PROGRAMINFO XSD"

Imports System.Xml


Namespace Server
    ''' <summary>
    ''' Serializable lets binary formatters copy the private fields directly. DebuggerStepThrough
    ''' makes the debugger step over these accessors. XmlTypeAttribute fixes the XML type name
    ''' independently of the class name ProgramInfo.
    ''' </summary>
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="PROGRAMINFO")> _
    Public Class ProgramInfo

        ''' <summary>
        ''' Each field differs from its property name only in the case of the first letter.
        ''' XmlSerializer reads and writes through the public properties, not through these fields.
        ''' </summary>
        Private pROCESSORSField As String

        Private pRODUCT_TITLEField As String

        Private cOMPANY_NAMEField As String

        Private cOMPANY_ADDRESSField As String

        Private cOMPANY_WEBSITEField As String

        Private cOMPANY_PHONEField As String

        Private mID_LOCKDOWNField As String

        Private sPLASH_LOGOField As String

        Private bAR_LOGOField As String

        '''<remarks/>
        Public Property PROCESSORS() As String
            Get
                Return Me.pROCESSORSField
            End Get
            Set(ByVal value As String)
                Me.pROCESSORSField = value
            End Set
        End Property

        '''<remarks/>
        Public Property PRODUCT_TITLE() As String
            Get
                Return Me.pRODUCT_TITLEField
            End Get
            Set(ByVal value As String)
                Me.pRODUCT_TITLEField = value
            End Set
        End Property

        '''<remarks/>
        Public Property COMPANY_NAME() As String
            Get
                Return Me.cOMPANY_NAMEField
            End Get
            Set(ByVal value As String)
                Me.cOMPANY_NAMEField = value
            End Set
        End Property

        '''<remarks/>
        Public Property COMPANY_ADDRESS() As String
            Get
                Return Me.cOMPANY_ADDRESSField
            End Get
            Set(ByVal value As String)
                Me.cOMPANY_ADDRESSField = value
            End Set
        End Property

        '''<remarks/>
        Public Property COMPANY_WEBSITE() As String
            Get
                Return Me.cOMPANY_WEBSITEField
            End Get
            Set(ByVal value As String)
                Me.cOMPANY_WEBSITEField = value
            End Set
        End Property

        '''<remarks/>
        Public Property COMPANY_PHONE() As String
            Get
                Return Me.cOMPANY_PHONEField
            End Get
            Set(ByVal value As String)
                Me.cOMPANY_PHONEField = value
            End Set
        End Property

        '''<remarks/>
        Public Property MID_LOCKDOWN() As String
            Get
                Return Me.mID_LOCKDOWNField
            End Get
            Set(ByVal value As String)
                Me.mID_LOCKDOWNField = value
            End Set
        End Property

        '''<remarks/>
        Public Property SPLASH_LOGO() As String
            Get
                Return Me.sPLASH_LOGOField
            End Get
            Set(ByVal value As String)
                Me.sPLASH_LOGOField = value
            End Set
        End Property

        '''<remarks/>
        Public Property BAR_LOGO() As String
            Get
                Return Me.bAR_LOGOField
            End Get
            Set(ByVal value As String)
                Me.bAR_LOGOField = value
            End Set
        End Property
    End Class

End Namespace
#End Region
