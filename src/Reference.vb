' Carries data between this program and a WCF service: three serializable structures describe log
' header tables, log line tables and a single logged change, and three message contracts wrap a
' query request, a streamed data reply and a success-or-error result. Every structure property
' stores into a private field and raises PropertyChanged only when the new value differs from the
' stored one, by reference for tables, arrays and strings. The structures keep unrecognised
' incoming members in ExtensionData so they are written back out on a round trip. The message
' contracts put scalars in SOAP headers and the rest in ordered body parts, and share no state.
Option Strict On
Option Explicit On


''' <summary>
''' The contract Name contains a dot and differs from the VB name. The serializer matches data by
''' this Name and namespace, so the VB type can be renamed, but changing Name or the namespace
''' breaks matching with the service's type. SerializableAttribute lets the binary formatter handle
''' the same structure through its fields.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="ClsStructure.StrucLogHeaderTable", [Namespace]:="http://schemas.datacontract.org/2004/07/WCF"),  _
 System.SerializableAttribute()>  _
Public Structure ClsStructureStrucLogHeaderTable
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Excluded from binary serialization, so only the data contract serializer fills and writes
    ''' it; no setter raises PropertyChanged for it.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' OptionalField lets the binary formatter read a stream that lacks this field instead of
    ''' failing, leaving it Nothing. DTMain and DTTemp hold DataTable references, so copying the
    ''' structure shares the same tables rather than duplicating their rows.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DTMainField As System.Data.DataTable
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DTTempField As System.Data.DataTable
    
    ''' <summary>
    ''' Arrays are held by reference too; changing an element in place keeps the same array and
    ''' raises no PropertyChanged.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrDefualtColumnField() As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrExcludeFieldField() As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrHeaderSqlField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrPrimaryColumnNameField() As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrTableNameField As String
    
    ''' <summary>
    ''' Hidden from property grids. The data contract serializer sets this while reading and reads
    ''' it back while writing, which is how unknown members survive; a structure built locally
    ''' leaves it Nothing.
    ''' </summary>
    <Global.System.ComponentModel.BrowsableAttribute(false)>  _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    ''' <summary>
    ''' No Name or Order is given, so the member is written under the property name and members go
    ''' in alphabetical order, which these properties already follow; renaming a property changes
    ''' the name on the wire. A DataTable whose TableName is empty fails to serialize.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property DTMain() As System.Data.DataTable
        Get
            Return Me.DTMainField
        End Get
        Set
            ' ReferenceEquals skips the event only when the very same table is assigned again;
            ' Nothing over Nothing raises nothing, while a different table with identical rows
            ' still raises "DTMain".
            If (Object.ReferenceEquals(Me.DTMainField, value) <> true) Then
                Me.DTMainField = value
                ' The property name is passed as a literal string, so renaming the property
                ' without changing this text leaves listeners watching the old name.
                Me.RaisePropertyChanged("DTMain")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property DTTemp() As System.Data.DataTable
        Get
            Return Me.DTTempField
        End Get
        Set
            ' Same rule as DTMain: only a new reference, including a switch to or from Nothing,
            ' raises "DTTemp".
            If (Object.ReferenceEquals(Me.DTTempField, value) <> true) Then
                Me.DTTempField = value
                Me.RaisePropertyChanged("DTTemp")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrDefualtColumn() As String()
        Get
            Return Me.StrDefualtColumnField
        End Get
        Set
            ' Example: assigning the array {"A","B"} and then a second array {"A","B"} raises
            ' twice, because they are different objects; assigning the first array again raises
            ' nothing.
            If (Object.ReferenceEquals(Me.StrDefualtColumnField, value) <> true) Then
                Me.StrDefualtColumnField = value
                Me.RaisePropertyChanged("StrDefualtColumn")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrExcludeField() As String()
        Get
            Return Me.StrExcludeFieldField
        End Get
        Set
            ' Contents are never compared, only the array reference.
            If (Object.ReferenceEquals(Me.StrExcludeFieldField, value) <> true) Then
                Me.StrExcludeFieldField = value
                Me.RaisePropertyChanged("StrExcludeField")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrHeaderSql() As String
        Get
            Return Me.StrHeaderSqlField
        End Get
        Set
            ' Strings are compared by reference, not by content: two equal SQL texts built
            ' separately count as a change and raise "StrHeaderSql", while assigning the same
            ' string object again does not.
            If (Object.ReferenceEquals(Me.StrHeaderSqlField, value) <> true) Then
                Me.StrHeaderSqlField = value
                Me.RaisePropertyChanged("StrHeaderSql")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrPrimaryColumnName() As String()
        Get
            Return Me.StrPrimaryColumnNameField
        End Get
        Set
            ' Same reference rule as the other array properties.
            If (Object.ReferenceEquals(Me.StrPrimaryColumnNameField, value) <> true) Then
                Me.StrPrimaryColumnNameField = value
                Me.RaisePropertyChanged("StrPrimaryColumnName")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrTableName() As String
        Get
            Return Me.StrTableNameField
        End Get
        Set
            ' An equal table name held in a different string object still raises "StrTableName".
            If (Object.ReferenceEquals(Me.StrTableNameField, value) <> true) Then
                Me.StrTableNameField = value
                Me.RaisePropertyChanged("StrTableName")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' This is a Structure, so assigning it to another variable copies the handler list with
    ''' the data. A handler added before the copy fires for changes made through either copy.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Public, so any caller can raise the event for any name, including one that matches no
    ''' property. RaiseEvent does nothing when no handler is attached, so setters run during
    ''' deserialization, before anyone subscribes, notify no one.
    ''' </summary>
    Public Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Structure

''' <summary>
''' Same pattern as the header-table structure, with StrLineSql in place of StrHeaderSql and no
''' default-column list; it is likewise matched by a contract Name containing a dot.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="ClsStructure.StrucLogLineTable", [Namespace]:="http://schemas.datacontract.org/2004/07/WCF"),  _
 System.SerializableAttribute()>  _
Public Structure ClsStructureStrucLogLineTable
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' As in the header structure, these table and array fields are references shared by every copy
    ''' of the structure.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DTMainField As System.Data.DataTable
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private DTTempField As System.Data.DataTable
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrExcludeFieldField() As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrLineSqlField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrPrimaryColumnNameField() As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrTableNameField As String
    
    ''' <summary>
    ''' Holds received members that this local contract lacks and lets the serializer write them
    ''' back unchanged when the structure is sent.
    ''' </summary>
    <Global.System.ComponentModel.BrowsableAttribute(false)>  _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Serialized under the property name, in alphabetical position among this structure's members.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property DTMain() As System.Data.DataTable
        Get
            Return Me.DTMainField
        End Get
        Set
            ' Raises "DTMain" only for a different table reference; editing rows of the current
            ' table raises nothing.
            If (Object.ReferenceEquals(Me.DTMainField, value) <> true) Then
                Me.DTMainField = value
                Me.RaisePropertyChanged("DTMain")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property DTTemp() As System.Data.DataTable
        Get
            Return Me.DTTempField
        End Get
        Set
            ' A switch to or from Nothing counts as a change and raises "DTTemp".
            If (Object.ReferenceEquals(Me.DTTempField, value) <> true) Then
                Me.DTTempField = value
                Me.RaisePropertyChanged("DTTemp")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrExcludeField() As String()
        Get
            Return Me.StrExcludeFieldField
        End Get
        Set
            ' Reassigning the same array after editing its elements raises nothing.
            If (Object.ReferenceEquals(Me.StrExcludeFieldField, value) <> true) Then
                Me.StrExcludeFieldField = value
                Me.RaisePropertyChanged("StrExcludeField")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrLineSql() As String
        Get
            Return Me.StrLineSqlField
        End Get
        Set
            ' Content equality is not checked: building the same SQL text again yields a new
            ' string object and raises "StrLineSql" anyway.
            If (Object.ReferenceEquals(Me.StrLineSqlField, value) <> true) Then
                Me.StrLineSqlField = value
                Me.RaisePropertyChanged("StrLineSql")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrPrimaryColumnName() As String()
        Get
            Return Me.StrPrimaryColumnNameField
        End Get
        Set
            ' Only a new array reference raises "StrPrimaryColumnName".
            If (Object.ReferenceEquals(Me.StrPrimaryColumnNameField, value) <> true) Then
                Me.StrPrimaryColumnNameField = value
                Me.RaisePropertyChanged("StrPrimaryColumnName")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrTableName() As String
        Get
            Return Me.StrTableNameField
        End Get
        Set
            ' Compared by reference, like the other string properties.
            If (Object.ReferenceEquals(Me.StrTableNameField, value) <> true) Then
                Me.StrTableNameField = value
                Me.RaisePropertyChanged("StrTableName")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' The sender is Me, boxed as a copy of the structure at the moment of raising, so a handler
    ''' that changes the sender changes that copy, not the variable the setter ran on.
    ''' </summary>
    Public Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Structure

''' <summary>
''' One change to be logged: what was changed, by whom and from where, and its old and new values.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="ClsStructure.StructSaving", [Namespace]:="http://schemas.datacontract.org/2004/07/WCF"),  _
 System.SerializableAttribute()>  _
Public Structure ClsStructureStructSaving
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Not part of binary serialization; filled only by the data contract serializer.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' Mode is stored as a LogMode; every other data field here is a string, so values such as
    ''' StrV_Date and StrV_No reach the service as text in whatever format the caller chose.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ModeField As LogMode
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrCodeField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrDescriptionField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrIPAddressField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrNewValueField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrOldValueField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrRecIDField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrSite_CodeField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrSytemNameField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrUserNameField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrV_DateField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrV_NoField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private StrVoucher_DescField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private User_RemarkField As String
    
    <Global.System.ComponentModel.BrowsableAttribute(false)>  _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Mode() As LogMode
        Get
            Return Me.ModeField
        End Get
        Set
            ' Uses Equals on the stored value rather than ReferenceEquals, so assigning a value
            ' equal to the current one raises nothing, whereas the string setters below skip only
            ' the same instance.
            If (Me.ModeField.Equals(value) <> true) Then
                Me.ModeField = value
                Me.RaisePropertyChanged("Mode")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrCode() As String
        Get
            Return Me.StrCodeField
        End Get
        Set
            ' An equal code in a different string object still raises "StrCode".
            If (Object.ReferenceEquals(Me.StrCodeField, value) <> true) Then
                Me.StrCodeField = value
                Me.RaisePropertyChanged("StrCode")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrDescription() As String
        Get
            Return Me.StrDescriptionField
        End Get
        Set
            If (Object.ReferenceEquals(Me.StrDescriptionField, value) <> true) Then
                Me.StrDescriptionField = value
                Me.RaisePropertyChanged("StrDescription")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrIPAddress() As String
        Get
            Return Me.StrIPAddressField
        End Get
        Set
            ' No format check is made here; any string, including Nothing, is stored.
            If (Object.ReferenceEquals(Me.StrIPAddressField, value) <> true) Then
                Me.StrIPAddressField = value
                Me.RaisePropertyChanged("StrIPAddress")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrNewValue() As String
        Get
            Return Me.StrNewValueField
        End Get
        Set
            ' Old and new values are independent strings; nothing here compares StrNewValue with
            ' StrOldValue or requires them to differ.
            If (Object.ReferenceEquals(Me.StrNewValueField, value) <> true) Then
                Me.StrNewValueField = value
                Me.RaisePropertyChanged("StrNewValue")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrOldValue() As String
        Get
            Return Me.StrOldValueField
        End Get
        Set
            ' Raises "StrOldValue" on any new string reference, even one equal to StrNewValue.
            If (Object.ReferenceEquals(Me.StrOldValueField, value) <> true) Then
                Me.StrOldValueField = value
                Me.RaisePropertyChanged("StrOldValue")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrRecID() As String
        Get
            Return Me.StrRecIDField
        End Get
        Set
            If (Object.ReferenceEquals(Me.StrRecIDField, value) <> true) Then
                Me.StrRecIDField = value
                Me.RaisePropertyChanged("StrRecID")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrSite_Code() As String
        Get
            Return Me.StrSite_CodeField
        End Get
        Set
            If (Object.ReferenceEquals(Me.StrSite_CodeField, value) <> true) Then
                Me.StrSite_CodeField = value
                Me.RaisePropertyChanged("StrSite_Code")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrSytemName() As String
        Get
            Return Me.StrSytemNameField
        End Get
        Set
            ' Stored as given; no lookup or validation of the name happens here.
            If (Object.ReferenceEquals(Me.StrSytemNameField, value) <> true) Then
                Me.StrSytemNameField = value
                Me.RaisePropertyChanged("StrSytemName")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrUserName() As String
        Get
            Return Me.StrUserNameField
        End Get
        Set
            If (Object.ReferenceEquals(Me.StrUserNameField, value) <> true) Then
                Me.StrUserNameField = value
                Me.RaisePropertyChanged("StrUserName")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrV_Date() As String
        Get
            Return Me.StrV_DateField
        End Get
        Set
            ' Kept as a string, so no date parsing or range check happens in this structure.
            If (Object.ReferenceEquals(Me.StrV_DateField, value) <> true) Then
                Me.StrV_DateField = value
                Me.RaisePropertyChanged("StrV_Date")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrV_No() As String
        Get
            Return Me.StrV_NoField
        End Get
        Set
            If (Object.ReferenceEquals(Me.StrV_NoField, value) <> true) Then
                Me.StrV_NoField = value
                Me.RaisePropertyChanged("StrV_No")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StrVoucher_Desc() As String
        Get
            Return Me.StrVoucher_DescField
        End Get
        Set
            If (Object.ReferenceEquals(Me.StrVoucher_DescField, value) <> true) Then
                Me.StrVoucher_DescField = value
                Me.RaisePropertyChanged("StrVoucher_Desc")
            End If
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property User_Remark() As String
        Get
            Return Me.User_RemarkField
        End Get
        Set
            ' Nothing also counts as a distinct reference, so clearing a remark raises
            ' "User_Remark".
            If (Object.ReferenceEquals(Me.User_RemarkField, value) <> true) Then
                Me.User_RemarkField = value
                Me.RaisePropertyChanged("User_Remark")
            End If
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' The event is raised on whichever thread runs the setter; nothing here marshals it to another
    ''' thread.
    ''' </summary>
    Public Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Structure

''' <summary>
''' A message contract rather than a data contract: IsWrapped places the body members inside a
''' wrapper element named ClsQueryInfo, and EditorBrowsable Advanced hides the type from default
''' member lists.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="ClsQueryInfo", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
Public Class ClsQueryInfo
    
    ''' <summary>
    ''' StrSQL and StrSessionId travel as SOAP headers, outside the body, so they can be read
    ''' separately from the body parts and each message carries its own values.
    ''' </summary>
    <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://tempuri.org/")>  _
    Public StrSQL As String
    
    <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://tempuri.org/")>  _
    Public StrSessionId As String
    
    ''' <summary>
    ''' Body parts are written in Order, ConnnectionType first and StrucPara second.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public ConnnectionType As ClsCompositeTypeConnectionType
    
    ''' <summary>
    ''' The constructor stores the caller's array reference, so later changes the caller makes to
    ''' its elements show through this message.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
    Public StrucPara As ClsCompositeTypeStrucParameter()
    
    ''' <summary>
    ''' Declaring the parameterised constructor removes VB's implicit parameterless one, so this
    ''' keeps a way to create an empty instance and fill the fields afterwards.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal StrSQL As String, ByVal StrSessionId As String, ByVal ConnnectionType As ClsCompositeTypeConnectionType, ByVal StrucPara() As ClsCompositeTypeStrucParameter)
        MyBase.New
        ' Me is required because each parameter shadows the field of the same name; without it the
        ' parameter would be assigned to itself and the field would stay Nothing.
        Me.StrSQL = StrSQL
        Me.StrSessionId = StrSessionId
        Me.ConnnectionType = ConnnectionType
        Me.StrucPara = StrucPara
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="ClsDataInfo", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
Public Class ClsDataInfo
    
    ''' <summary>
    ''' A Stream body member has to be the only body member of a message contract, so the length
    ''' goes in a header; nothing here checks that IntLength matches the bytes in StmData.
    ''' </summary>
    <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://tempuri.org/")>  _
    Public IntLength As Long
    
    ''' <summary>
    ''' A stream is read forward, so once consumed its content cannot be read again from this
    ''' instance unless the stream itself supports seeking.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public StmData As System.IO.Stream
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Stores the stream reference without reading or copying it; disposing the stream elsewhere
    ''' leaves this message holding a closed stream.
    ''' </summary>
    Public Sub New(ByVal IntLength As Long, ByVal StmData As System.IO.Stream)
        MyBase.New
        Me.IntLength = IntLength
        Me.StmData = StmData
    End Sub
End Class

''' <summary>
''' Reply shape: a success flag in a header, and a table and error text in the body.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="IResult", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
Public Class IResult
    
    ''' <summary>
    ''' As a header, BlnResult can be read separately from the table and message in the body.
    ''' </summary>
    <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://tempuri.org/")>  _
    Public BlnResult As Boolean
    
    ''' <summary>
    ''' Body order is DTTable then ErrMessage; either may be Nothing, since nothing here ties them
    ''' to BlnResult.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public DTTable As System.Data.DataTable
    
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
    Public ErrMessage As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Like the other constructors, assigns each field from the parameter of the same name,
    ''' qualifying with Me because the parameters shadow the fields.
    ''' </summary>
    Public Sub New(ByVal BlnResult As Boolean, ByVal DTTable As System.Data.DataTable, ByVal ErrMessage As String)
        MyBase.New
        Me.BlnResult = BlnResult
        Me.DTTable = DTTable
        Me.ErrMessage = ErrMessage
    End Sub
End Class
