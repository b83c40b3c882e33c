''' <summary>
''' Defines three serializable data carriers: a record holding an action, a data type, a message
''' number and text, a query, a variable name and value, an untyped parameter array, typed
''' name/value parameter pairs and a nested log detail; a string name/value pair structure used by
''' that record; and a log detail class grouping header, line and saving records with a transaction
''' type. Each is read and written by the data contract serializer through its DataMember
''' properties, and each setter stores a value only when it differs from the current one and then
''' raises PropertyChanged with the property name. Members the serializer does not recognise are
''' kept in ExtensionData so a round trip does not drop them. The KnownType list lets the serializer
''' accept the listed types where a member is declared only as Object, such as ObjVarData or the
''' elements of ObjParameter.
''' </summary>
<System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
 System.Runtime.Serialization.DataContractAttribute(Name:="ClsCompositeType.StruCommandArray", [Namespace]:="http://schemas.datacontract.org/2004/07/WCF"),
 System.Runtime.Serialization.KnownTypeAttribute(GetType(String())),
 System.Runtime.Serialization.KnownTypeAttribute(GetType(Object())),
 System.Runtime.Serialization.KnownTypeAttribute(GetType(ClsCompositeTypeConnectionType)),
 System.Runtime.Serialization.KnownTypeAttribute(GetType(ClsCompositeTypeStrucParameter())),
 System.Runtime.Serialization.KnownTypeAttribute(GetType(ClsCompositeTypeStrucParameter)),
 System.Runtime.Serialization.KnownTypeAttribute(GetType(ClsCompositeTypeStruCommandArray())),
 System.Runtime.Serialization.KnownTypeAttribute(GetType(ClsCompositeTypeEAction)),
 System.Runtime.Serialization.KnownTypeAttribute(GetType(ClsCompositeTypeEDataType)),
 System.Runtime.Serialization.KnownTypeAttribute(GetType(LogDetail)),
 System.Runtime.Serialization.KnownTypeAttribute(GetType(ClsStructureStrucLogHeaderTable)),
 System.Runtime.Serialization.KnownTypeAttribute(GetType(ClsStructureStrucLogLineTable())),
 System.Runtime.Serialization.KnownTypeAttribute(GetType(ClsStructureStrucLogLineTable)),
 System.Runtime.Serialization.KnownTypeAttribute(GetType(ClsStructureStructSaving)),
 System.Runtime.Serialization.KnownTypeAttribute(GetType(LogMode)),
 System.Runtime.Serialization.KnownTypeAttribute(GetType(LogTransactionType))>
Public Structure ClsCompositeTypeStruCommandArray
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' NonSerialized keeps this bag out of [Serializable]-style formatting; only the data contract
    ''' serializer fills it, with members that have no matching property here.
    ''' </summary>
    <System.NonSerializedAttribute()>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    ''' <summary>
    ''' OptionalField lets [Serializable]-style deserialization accept a stream that lacks this
    ''' field, leaving it at its default; the same holds for every field marked this way below.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private EAActionField As ClsCompositeTypeEAction

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private EDDataTypeField As ClsCompositeTypeEDataType

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private IntMessageNoField As Integer

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ObjParameterField() As Object

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private ObjVarDataField As Object

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private StrMessageField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private StrQueryField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private StrVarNameField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private StrucParameterField() As ClsCompositeTypeStrucParameter

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private SturcSavingLOGField As LogDetail

    ''' <summary>
    ''' Not a DataMember, so it is never written as a member of its own, and setting it raises no
    ''' change event.
    ''' </summary>
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set(Value As System.Runtime.Serialization.ExtensionDataObject)
            Me.extensionDataField = Value
        End Set
    End Property

    ''' <summary>
    ''' With no Name given, the wire member name is the property name, so renaming this property
    ''' changes the contract the other side must match.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property EAAction() As ClsCompositeTypeEAction
        Get
            Return Me.EAActionField
        End Get
        Set(value As ClsCompositeTypeEAction)
            ' Both the store and the event are skipped when Equals reports the new value equal to
            ' the current one.
            If (Me.EAActionField.Equals(value) <> True) Then
                Me.EAActionField = value
                Me.RaisePropertyChanged("EAAction")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property EDDataType() As ClsCompositeTypeEDataType
        Get
            Return Me.EDDataTypeField
        End Get
        Set(value As ClsCompositeTypeEDataType)
            If (Me.EDDataTypeField.Equals(value) <> True) Then
                Me.EDDataTypeField = value
                Me.RaisePropertyChanged("EDDataType")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property IntMessageNo() As Integer
        Get
            Return Me.IntMessageNoField
        End Get
        Set(value As Integer)
            ' Integers compare by value: setting 5 while the field holds 5 raises nothing, while
            ' going from 5 to 7 stores 7 and raises PropertyChanged with "IntMessageNo".
            If (Me.IntMessageNoField.Equals(value) <> True) Then
                Me.IntMessageNoField = value
                Me.RaisePropertyChanged("IntMessageNo")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property ObjParameter() As Object()
        Get
            Return Me.ObjParameterField
        End Get
        Set(value As Object())
            ' ReferenceEquals tests identity only, so a new array with the same elements counts as
            ' a change and raises the event. Changing elements inside the current array raises
            ' nothing.
            If (Object.ReferenceEquals(Me.ObjParameterField, value) <> True) Then
                Me.ObjParameterField = value
                Me.RaisePropertyChanged("ObjParameter")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property ObjVarData() As Object
        Get
            Return Me.ObjVarDataField
        End Get
        Set(value As Object)
            ' The value arrives as Object, so a value type is boxed into a new object on each
            ' call. Setting the integer 3 twice therefore fails the identity test both times and
            ' raises the event twice.
            If (Object.ReferenceEquals(Me.ObjVarDataField, value) <> True) Then
                Me.ObjVarDataField = value
                Me.RaisePropertyChanged("ObjVarData")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property StrMessage() As String
        Get
            Return Me.StrMessageField
        End Get
        Set(value As String)
            ' Strings are compared by identity, not text, so an equal string built at run time,
            ' for example by concatenation, is a distinct instance and still raises the event.
            ' Nothing to Nothing is a no-op.
            If (Object.ReferenceEquals(Me.StrMessageField, value) <> True) Then
                Me.StrMessageField = value
                Me.RaisePropertyChanged("StrMessage")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property StrQuery() As String
        Get
            Return Me.StrQueryField
        End Get
        Set(value As String)
            ' Same identity test as StrMessage, so an identical query text built anew still raises
            ' the event.
            If (Object.ReferenceEquals(Me.StrQueryField, value) <> True) Then
                Me.StrQueryField = value
                Me.RaisePropertyChanged("StrQuery")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property StrVarName() As String
        Get
            Return Me.StrVarNameField
        End Get
        Set(value As String)
            If (Object.ReferenceEquals(Me.StrVarNameField, value) <> True) Then
                Me.StrVarNameField = value
                Me.RaisePropertyChanged("StrVarName")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property StrucParameter() As ClsCompositeTypeStrucParameter()
        Get
            Return Me.StrucParameterField
        End Get
        Set(value As ClsCompositeTypeStrucParameter())
            ' Like ObjParameter, this detects only replacement of the whole array. Editing a pair
            ' inside it raises nothing here, and the pairs are structures, so reading an element
            ' yields a copy.
            If (Object.ReferenceEquals(Me.StrucParameterField, value) <> True) Then
                Me.StrucParameterField = value
                Me.RaisePropertyChanged("StrucParameter")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property SturcSavingLOG() As LogDetail
        Get
            Return Me.SturcSavingLOGField
        End Get
        Set(value As LogDetail)
            ' LogDetail is a class, so this compares object identity. Changing properties of the
            ' held LogDetail raises only that object's own PropertyChanged, not this one.
            If (Object.ReferenceEquals(Me.SturcSavingLOGField, value) <> True) Then
                Me.SturcSavingLOGField = value
                Me.RaisePropertyChanged("SturcSavingLOG")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Because this is a Structure, the handler list lives inside the value. Assigning the
    ''' structure copies the handlers present at that moment, and a setter called on a copy changes
    ''' only the copy and notifies only the copy's handlers.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Every setter above calls this after storing its value, passing the property's own name so
    ''' listeners can tell which member changed. With no handler attached, RaiseEvent does nothing.
    ''' </summary>
    Public Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Structure

''' <summary>
''' A pair of strings carried in the StrucParameter array of the record above. The contract name
''' contains a dot and differs from the CLR name, and the serializer matches on the contract name.
''' </summary>
<System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
 System.Runtime.Serialization.DataContractAttribute(Name:="ClsCompositeType.StrucParameter", [Namespace]:="http://schemas.datacontract.org/2004/07/WCF")>
Public Structure ClsCompositeTypeStrucParameter
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    <System.NonSerializedAttribute()>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private StrFieldNameField As String

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private StrFieldValueField As String

    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set(Value As System.Runtime.Serialization.ExtensionDataObject)
            Me.extensionDataField = Value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property StrFieldName() As String
        Get
            Return Me.StrFieldNameField
        End Get
        Set(value As String)
            ' Identity comparison again: a field name with the same text but a different string
            ' instance still raises the event.
            If (Object.ReferenceEquals(Me.StrFieldNameField, value) <> True) Then
                Me.StrFieldNameField = value
                Me.RaisePropertyChanged("StrFieldName")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property StrFieldValue() As String
        Get
            Return Me.StrFieldValueField
        End Get
        Set(value As String)
            If (Object.ReferenceEquals(Me.StrFieldValueField, value) <> True) Then
                Me.StrFieldValueField = value
                Me.RaisePropertyChanged("StrFieldValue")
            End If
        End Set
    End Property

    ''' <summary>
    ''' As with the record structure, handlers travel with each copy of this value, so a pair copied
    ''' out of an array keeps whatever handlers it had when copied.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Structure

''' <summary>
''' A class rather than a structure, so one instance assigned to several records is shared, and a
''' change made through any of them is seen by all.
''' </summary>
<System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),
 System.Runtime.Serialization.DataContractAttribute(Name:="Log.Detail", [Namespace]:="http://schemas.datacontract.org/2004/07/WCF")>
Public Class LogDetail
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

    <System.NonSerializedAttribute()>
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

    ''' <summary>
    ''' The two expense members and the header member share the same header type.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private StrucExpenseHeaderField As ClsStructureStrucLogHeaderTable

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private StrucExpenseLineField As ClsStructureStrucLogHeaderTable

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private StrucHeaderField As ClsStructureStrucLogHeaderTable

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private StrucLineField() As ClsStructureStrucLogLineTable

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private StrucSavingField As ClsStructureStructSaving

    <System.Runtime.Serialization.OptionalFieldAttribute()>
    Private TransactionTypeField As LogTransactionType

    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set(Value As System.Runtime.Serialization.ExtensionDataObject)
            Me.extensionDataField = Value
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property StrucExpenseHeader() As ClsStructureStrucLogHeaderTable
        Get
            Return Me.StrucExpenseHeaderField
        End Get
        Set(value As ClsStructureStrucLogHeaderTable)
            ' The change test relies on the Equals of the header type, unlike the line array
            ' below, which is compared by identity.
            If (Me.StrucExpenseHeaderField.Equals(value) <> True) Then
                Me.StrucExpenseHeaderField = value
                Me.RaisePropertyChanged("StrucExpenseHeader")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property StrucExpenseLine() As ClsStructureStrucLogHeaderTable
        Get
            Return Me.StrucExpenseLineField
        End Get
        Set(value As ClsStructureStrucLogHeaderTable)
            If (Me.StrucExpenseLineField.Equals(value) <> True) Then
                Me.StrucExpenseLineField = value
                Me.RaisePropertyChanged("StrucExpenseLine")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property StrucHeader() As ClsStructureStrucLogHeaderTable
        Get
            Return Me.StrucHeaderField
        End Get
        Set(value As ClsStructureStrucLogHeaderTable)
            If (Me.StrucHeaderField.Equals(value) <> True) Then
                Me.StrucHeaderField = value
                Me.RaisePropertyChanged("StrucHeader")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property StrucLine() As ClsStructureStrucLogLineTable()
        Get
            Return Me.StrucLineField
        End Get
        Set(value As ClsStructureStrucLogLineTable())
            ' Replacing the array raises the event, but adding or editing lines inside the
            ' existing array does not.
            If (Object.ReferenceEquals(Me.StrucLineField, value) <> True) Then
                Me.StrucLineField = value
                Me.RaisePropertyChanged("StrucLine")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property StrucSaving() As ClsStructureStructSaving
        Get
            Return Me.StrucSavingField
        End Get
        Set(value As ClsStructureStructSaving)
            ' The saving record is compared with Equals as well, so assigning an equal value
            ' raises no event.
            If (Me.StrucSavingField.Equals(value) <> True) Then
                Me.StrucSavingField = value
                Me.RaisePropertyChanged("StrucSaving")
            End If
        End Set
    End Property

    <System.Runtime.Serialization.DataMemberAttribute()>
    Public Property TransactionType() As LogTransactionType
        Get
            Return Me.TransactionTypeField
        End Get
        Set(value As LogTransactionType)
            ' The transaction type is compared with Equals, so setting the current value again is
            ' a no-op.
            If (Me.TransactionTypeField.Equals(value) <> True) Then
                Me.TransactionTypeField = value
                Me.RaisePropertyChanged("TransactionType")
            End If
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Protected here, unlike the Public method in the two structures, so only this class and
    ''' classes derived from it can raise the event.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
