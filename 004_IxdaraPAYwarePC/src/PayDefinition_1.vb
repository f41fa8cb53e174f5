' Maps a payment-definition XML document onto objects for System.Xml.Serialization.XmlSerializer:
' a ProcessorPaymentDefinition holds Processor elements, each Processor holds Business elements,
' each Business holds Payment elements, and each Payment holds an optional follows block and a
' list of field entries. A field entry can carry required, format, prompt, ui and dependencies
' children, and ui adds display, picklist, another required and a tooltip. The types required,
' PaymentFieldFormat, PaymentFieldPrompt, UIDisplay, PicklistItem and UITooltip store
' msgresourceid exactly as read, but return it from the PayDefResources resource manager when
' read. Because the serializer reads these getters when it writes XML, serializing a loaded tree
' writes the resolved text into the attribute, not the original id. Every other property just
' stores and returns its backing field.
Option Strict Off
Option Explicit On
<System.Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=true)>  _
Partial Public Class [required]
    
    ''' <summary>
    ''' Holds the id exactly as read from the XML attribute. It stays Nothing when the attribute is
    ''' absent, and msgresourceid then returns Nothing without a resource lookup.
    ''' </summary>
    Private msgresourceidField As String
    
    ''' <summary>
    ''' Holds the element's inner text, bound through XmlText on Value, so &lt;required
    ''' msgresourceid="k"&gt;text&lt;/required&gt; fills both fields independently.
    ''' </summary>
    Private valueField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property msgresourceid() As String
        Get
            ' The guard is needed because ResourceManager.GetString throws ArgumentNullException
            ' for a Nothing key, so an element without the attribute would otherwise fail on every
            ' read.
            If Me.msgresourceidField Is Nothing Then Return Nothing
            ' The lookup runs on every read and uses the current UI culture, so the same object
            ' can return different text after the thread's culture changes.
            Dim value1 As String = Global.Ixdara.PAYwarePC.My.Resources.PayDefResources.ResourceManager.GetString(Me.msgresourceidField)
            ' IIf evaluates both branches and returns Object, hence the CType back to String. A
            ' missing key falls back to the raw id: an id of "abc" with no resource entry reads
            ' back as "abc", and an id that has an entry reads back as that entry's text.
            Return CType(IIf((value1 Is Nothing), Me.msgresourceidField, value1),String)
        End Get
        Set
            ' The serializer calls this setter while reading the attribute, so only the raw id is
            ' stored and resolution is deferred to the getter.
            Me.msgresourceidField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTextAttribute()>  _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class [Processor]
    
    ''' <summary>
    ''' One entry per Business child, kept in document order. The array is Nothing until assigned,
    ''' so code walking the tree must handle Nothing as well as an empty array.
    ''' </summary>
    Private businessField() As [Business]
    
    ''' <summary>
    ''' The id, name and type attributes are kept as raw strings, and nothing in these classes
    ''' validates them or checks them for uniqueness.
    ''' </summary>
    Private idField As String
    
    Private nameField As String
    
    Private typeField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Business", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property [Business]() As [Business]()
        Get
            Return Me.businessField
        End Get
        Set
            Me.businessField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property id() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property type() As String
        Get
            Return Me.typeField
        End Get
        Set
            Me.typeField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class [Business]
    
    ''' <summary>
    ''' Holds every Payment child of this Business in document order, with the same Nothing handling
    ''' as the Business array on Processor.
    ''' </summary>
    Private paymentField() As [Payment]
    
    ''' <summary>
    ''' Raw text of the type attribute, not checked against any list of allowed values.
    ''' </summary>
    Private typeField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Payment", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property [Payment]() As [Payment]()
        Get
            Return Me.paymentField
        End Get
        Set
            Me.paymentField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property type() As String
        Get
            Return Me.typeField
        End Get
        Set
            Me.typeField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class [Payment]
    
    ''' <summary>
    ''' Single optional follows element. It stays Nothing when the Payment has no follows child, so
    ''' readers must test it before reading commands or statuses.
    ''' </summary>
    Private followsField As [PaymentFollows]
    
    ''' <summary>
    ''' One entry per field child. Each entry is a complete field description with its own prompt,
    ''' format, UI and dependencies.
    ''' </summary>
    Private fieldField() As [PaymentField]
    
    Private typeField As String
    
    ''' <summary>
    ''' The command attribute is stored as plain text. The strings in PaymentFollows.commands are
    ''' separate values, and nothing here links the two.
    ''' </summary>
    Private commandField As String
    
    ''' <summary>
    ''' Being a Boolean, this reads False when the attribute is absent. When serialized it is always
    ''' written, because there is no matching Specified flag or default value to suppress it.
    ''' </summary>
    Private menuVisibleField As Boolean
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property follows() As [PaymentFollows]
        Get
            Return Me.followsField
        End Get
        Set
            Me.followsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("field", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property [field]() As [PaymentField]()
        Get
            Return Me.fieldField
        End Get
        Set
            Me.fieldField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property type() As String
        Get
            Return Me.typeField
        End Get
        Set
            Me.typeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property command() As String
        Get
            Return Me.commandField
        End Get
        Set
            Me.commandField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property menuVisible() As Boolean
        Get
            Return Me.menuVisibleField
        End Get
        Set
            Me.menuVisibleField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class [PaymentFollows]
    
    ''' <summary>
    ''' Read from a wrapper element:
    ''' &lt;commands&gt;&lt;command&gt;x&lt;/command&gt;&lt;command&gt;y&lt;/command&gt;&lt;/commands&gt;
    ''' yields a two-element array. Items are not nullable, so a nil item is not accepted as
    ''' Nothing.
    ''' </summary>
    Private commandsField() As String
    
    ''' <summary>
    ''' Each status item must parse as an XML integer. Text such as "abc" makes the serializer throw
    ''' InvalidOperationException, and the whole document fails to load.
    ''' </summary>
    Private statusesField() As Integer
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
     System.Xml.Serialization.XmlArrayItemAttribute("command", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
    Public Property commands() As String()
        Get
            Return Me.commandsField
        End Get
        Set
            Me.commandsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
     System.Xml.Serialization.XmlArrayItemAttribute("status", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
    Public Property statuses() As Integer()
        Get
            Return Me.statusesField
        End Get
        Set
            Me.statusesField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class [PaymentField]
    
    ''' <summary>
    ''' Nullable element. An explicit xsi:nil="true" and an absent element both leave this Nothing,
    ''' while a present element yields a required instance with its own text and resource id.
    ''' </summary>
    Private requiredField As [required]
    
    ''' <summary>
    ''' Also nullable. Its msgresourceid resolves through the resource manager just as required
    ''' does, while Value returns the element text unchanged.
    ''' </summary>
    Private formatField As [PaymentFieldFormat]
    
    ''' <summary>
    ''' The prompt child carries only a resource id. Any text inside the element has no property to
    ''' land in.
    ''' </summary>
    Private promptField As [PaymentFieldPrompt]
    
    ''' <summary>
    ''' Holds the nested display, picklist, required and tooltip settings. It stays Nothing when the
    ''' field has no ui child.
    ''' </summary>
    Private uiField As [PaymentFieldUI]
    
    ''' <summary>
    ''' Read from a &lt;dependencies&gt; wrapper with one &lt;dependency&gt; per item, so
    ''' &lt;dependencies&gt;&lt;dependency .../&gt;&lt;dependency .../&gt;&lt;/dependencies&gt;
    ''' gives two entries.
    ''' </summary>
    Private dependenciesField() As [PaymentFieldDependency]
    
    ''' <summary>
    ''' The name attribute identifies the field. Nothing here enforces uniqueness, so two fields
    ''' with the same name both load.
    ''' </summary>
    Private nameField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property required() As [required]
        Get
            Return Me.requiredField
        End Get
        Set
            Me.requiredField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
    Public Property format() As [PaymentFieldFormat]
        Get
            Return Me.formatField
        End Get
        Set
            Me.formatField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property prompt() As [PaymentFieldPrompt]
        Get
            Return Me.promptField
        End Get
        Set
            Me.promptField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property ui() As [PaymentFieldUI]
        Get
            Return Me.uiField
        End Get
        Set
            Me.uiField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
     System.Xml.Serialization.XmlArrayItemAttribute("dependency", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
    Public Property dependencies() As [PaymentFieldDependency]()
        Get
            Return Me.dependenciesField
        End Get
        Set
            Me.dependenciesField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class [PaymentFieldFormat]
    
    ''' <summary>
    ''' Raw id from the attribute. The getter below resolves it, and the setter stores it unchanged.
    ''' </summary>
    Private msgresourceidField As String
    
    ''' <summary>
    ''' Element text content of format, returned unchanged with no resource lookup.
    ''' </summary>
    Private valueField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property msgresourceid() As String
        Get
            ' Same lookup as in required: resolved text if the key exists, otherwise the raw id,
            ' and Nothing if the attribute was absent.
            If Me.msgresourceidField Is Nothing Then Return Nothing
            Dim value1 As String = Global.Ixdara.PAYwarePC.My.Resources.PayDefResources.ResourceManager.GetString(Me.msgresourceidField)
            Return CType(IIf((value1 Is Nothing), Me.msgresourceidField, value1),String)
        End Get
        Set
            ' Stores the id unresolved, so this field always keeps what the XML or caller
            ' supplied.
            Me.msgresourceidField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTextAttribute()>  _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class [PaymentFieldPrompt]
    
    ''' <summary>
    ''' The only data on a prompt. Reading msgresourceid gives the resource text, or the raw id when
    ''' no resource has that key.
    ''' </summary>
    Private msgresourceidField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property msgresourceid() As String
        Get
            ' This repeats the guard in required: a missing attribute returns Nothing instead of
            ' calling GetString with Nothing.
            If Me.msgresourceidField Is Nothing Then Return Nothing
            Dim value1 As String = Global.Ixdara.PAYwarePC.My.Resources.PayDefResources.ResourceManager.GetString(Me.msgresourceidField)
            Return CType(IIf((value1 Is Nothing), Me.msgresourceidField, value1),String)
        End Get
        Set
            Me.msgresourceidField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class [PaymentFieldUI]
    
    ''' <summary>
    ''' Optional display settings, combining a resolved label id with an entry type.
    ''' </summary>
    Private displayField As [UIDisplay]
    
    ''' <summary>
    ''' Read from a &lt;picklist&gt; wrapper holding &lt;item&gt; children. Item order follows the
    ''' document, and each item pairs a raw value with a resolved label.
    ''' </summary>
    Private picklistField() As [PicklistItem]
    
    ''' <summary>
    ''' A second place a required element can appear, separate from PaymentField.required. The two
    ''' are independent, and either, both or neither may be set.
    ''' </summary>
    Private requiredField As [required]
    
    ''' <summary>
    ''' The tooltip carries only a resource id, which is resolved on read in the same way as prompt.
    ''' </summary>
    Private tooltipField As [UITooltip]
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property display() As [UIDisplay]
        Get
            Return Me.displayField
        End Get
        Set
            Me.displayField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
     System.Xml.Serialization.XmlArrayItemAttribute("item", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
    Public Property picklist() As [PicklistItem]()
        Get
            Return Me.picklistField
        End Get
        Set
            Me.picklistField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property required() As [required]
        Get
            Return Me.requiredField
        End Get
        Set
            Me.requiredField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property tooltip() As [UITooltip]
        Get
            Return Me.tooltipField
        End Get
        Set
            Me.tooltipField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class [UIDisplay]
    
    ''' <summary>
    ''' Raw id for the display text, resolved through the resource manager by the getter below.
    ''' </summary>
    Private msgresourceidField As String
    
    ''' <summary>
    ''' Bound to the attribute named entryType, taken from the property name. XML attribute names
    ''' are case-sensitive, so an attribute spelled entrytype in lowercase would not bind here.
    ''' </summary>
    Private entrytypeField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property msgresourceid() As String
        Get
            ' As in required, Nothing is returned at once, which keeps GetString from being called
            ' with a Nothing key.
            If Me.msgresourceidField Is Nothing Then Return Nothing
            Dim value1 As String = Global.Ixdara.PAYwarePC.My.Resources.PayDefResources.ResourceManager.GetString(Me.msgresourceidField)
            Return CType(IIf((value1 Is Nothing), Me.msgresourceidField, value1),String)
        End Get
        Set
            Me.msgresourceidField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property entryType() As String
        Get
            Return Me.entrytypeField
        End Get
        Set
            Me.entrytypeField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class [PicklistItem]
    
    ''' <summary>
    ''' The value attribute is returned exactly as written. Only msgresourceid goes through the
    ''' resource lookup, so the value never changes with the UI culture.
    ''' </summary>
    Private valueField As String
    
    ''' <summary>
    ''' Label id for the item. A picklist item whose id has no resource entry shows the id itself.
    ''' </summary>
    Private msgresourceidField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property value() As String
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property msgresourceid() As String
        Get
            ' The same null guard and fallback as in required apply, so an item without a
            ' msgresourceid attribute returns Nothing for its label.
            If Me.msgresourceidField Is Nothing Then Return Nothing
            Dim value1 As String = Global.Ixdara.PAYwarePC.My.Resources.PayDefResources.ResourceManager.GetString(Me.msgresourceidField)
            Return CType(IIf((value1 Is Nothing), Me.msgresourceidField, value1),String)
        End Get
        Set
            Me.msgresourceidField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class [UITooltip]
    
    ''' <summary>
    ''' Sole data of a tooltip. An absent attribute leaves this Nothing, and the getter then returns
    ''' Nothing.
    ''' </summary>
    Private msgresourceidField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property msgresourceid() As String
        Get
            If Me.msgresourceidField Is Nothing Then Return Nothing
            Dim value1 As String = Global.Ixdara.PAYwarePC.My.Resources.PayDefResources.ResourceManager.GetString(Me.msgresourceidField)
            Return CType(IIf((value1 Is Nothing), Me.msgresourceidField, value1),String)
        End Get
        Set
            Me.msgresourceidField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class [PaymentFieldDependency]
    
    ''' <summary>
    ''' Unlike field and comparison, value is read from a child element, &lt;value&gt;, not an
    ''' attribute, so &lt;dependency value="x"/&gt; leaves this Nothing.
    ''' </summary>
    Private valueField As String
    
    ''' <summary>
    ''' Holds the name of the field this dependency refers to, as raw text. No code in these types
    ''' resolves it against PaymentField.name.
    ''' </summary>
    Private fieldField As String
    
    ''' <summary>
    ''' The comparison text is stored unparsed. Nothing in these classes limits which operators it
    ''' may contain.
    ''' </summary>
    Private comparisonField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property value() As String
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property field() As String
        Get
            Return Me.fieldField
        End Get
        Set
            Me.fieldField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property comparison() As String
        Get
            Return Me.comparisonField
        End Get
        Set
            Me.comparisonField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class [ProcessorPaymentDefinition]
    
    ''' <summary>
    ''' Each &lt;Processor&gt; child of the document root, in document order. The XmlElement name
    ''' "Processor" must match the element name exactly, including case.
    ''' </summary>
    Private itemsField() As [Processor]
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Processor")>  _
    Public Property Items() As [Processor]()
        Get
            Return Me.itemsField
        End Get
        Set
            Me.itemsField = value
        End Set
    End Property
End Class
