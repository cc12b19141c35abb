' Holds the data contracts that balance-service replies are deserialized into. MyObject is the
' top-level reply, and its CADATA member is a CA carrying the account fields that
' getAccountBalance copies into its output. Every data property follows one pattern: a private
' backing field, a getter returning it, and a setter that stores a different reference and raises
' PropertyChanged. ExtensionData holds any XML elements the contract does not know, so they
' survive a round trip instead of being dropped.
Option Strict On
Option Explicit On


Namespace AccountBalanceWebService
    
    ''' <summary>
    ''' The serializer matches wire elements by the Name and Namespace in DataContract. Renaming the
    ''' class does not affect the wire, but changing either string stops replies from binding.
    ''' DebuggerStepThrough makes the debugger step over these accessors.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MyObject", [Namespace]:="http://schemas.datacontract.org/2004/07/CA_SERVICE"),  _
     System.SerializableAttribute()>  _
    Public Class MyObject
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps extension data out of binary serialization under the Serializable
        ''' attribute. The data-contract serializer reaches it through the ExtensionData property
        ''' instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Backing field for CADATA; it stays Nothing until the serializer or a caller assigns it.
        ''' </summary>
        Private CADATAField As CA
        
        ''' <summary>
        ''' Backing field for CEDATA, stored and exposed the same way as CADATA.
        ''' </summary>
        Private CEDATAField As CE
        
        Private accountField As String
        
        ''' <summary>
        ''' Browsable(false) hides this from property grids. On read, the serializer fills it with
        ''' unknown elements and writes them back on output. Unlike the data members, its setter has
        ''' no change check and raises no event.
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
        ''' IsRequired:=True makes deserialization throw if the CADATA element is absent, so such a
        ''' reply fails inside the client call. An element sent as nil still arrives as Nothing.
        ''' With no Name given, the property name is the wire name, so renaming the property changes
        ''' what is read.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CADATA() As CA
            Get
                Return Me.CADATAField
            End Get
            Set
                ' This compares references, not contents. Assigning the same object again stays
                ' silent, and so does Nothing replacing Nothing. Any other object, even an equal
                ' one, raises the event.
                If (Object.ReferenceEquals(Me.CADATAField, value) <> true) Then
                    Me.CADATAField = value
                    Me.RaisePropertyChanged("CADATA")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CEDATA() As CE
            Get
                Return Me.CEDATAField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CEDATAField, value) <> true) Then
                    Me.CEDATAField = value
                    Me.RaisePropertyChanged("CEDATA")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No member sets Order, so the serializer expects ordinal name order: CADATA, CEDATA, then
        ''' account, because lowercase letters sort after uppercase ones.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property account() As String
            Get
                Return Me.accountField
            End Get
            Set
                ' For strings this is a reference test, so "123" parsed afresh from a new message
                ' raises PropertyChanged even when the stored text is the same.
                If (Object.ReferenceEquals(Me.accountField, value) <> true) Then
                    Me.accountField = value
                    Me.RaisePropertyChanged("account")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' VB backs this event with a hidden PropertyChangedEvent field holding the handler list,
        ''' which RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate to a local first means a handler removed on another thread
            ' between the check and the call cannot leave Nothing being invoked.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the field is Nothing, and a setter only stores the value.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' CA uses the same contract Namespace as MyObject, and both strings must match what the
    ''' service puts on the wire.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CA", [Namespace]:="http://schemas.datacontract.org/2004/07/CA_SERVICE"),  _
     System.SerializableAttribute()>  _
    Public Class CA
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' All twenty-one fields below are strings, so values such as the balance arrive as text
        ''' and are passed on without parsing.
        ''' </summary>
        Private ACC_NAMEField As String
        
        Private ACC_NUMBERField As String
        
        Private ACC_TYPEField As String
        
        Private AccountDescriptionField As String
        
        Private AccountHomeBranchField As String
        
        Private AccountStatusField As String
        
        Private AccountTypeField As String
        
        Private AcctopendateField As String
        
        Private AvlbalField As String
        
        Private CUST_NAMEField As String
        
        Private CurrencyField As String
        
        Private CustomerStatusField As String
        
        Private CustomernumberField As String
        
        Private INT_CATField As String
        
        Private MicrcodeField As String
        
        Private ModeofOperationField As String
        
        Private ShadowfilebalField As String
        
        Private VisheshflagField As String
        
        Private err_codeField As String
        
        Private err_descField As String
        
        Private vipcodeField As String
        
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
        ''' Like every member here, this one is required: a reply missing the ACC_NAME element fails
        ''' deserialization even if no caller reads the field.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ACC_NAME() As String
            Get
                Return Me.ACC_NAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ACC_NAMEField, value) <> true) Then
                    Me.ACC_NAMEField = value
                    Me.RaisePropertyChanged("ACC_NAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ACC_NUMBER() As String
            Get
                Return Me.ACC_NUMBERField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ACC_NUMBERField, value) <> true) Then
                    Me.ACC_NUMBERField = value
                    Me.RaisePropertyChanged("ACC_NUMBER")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' ACC_TYPE and AccountType are separate members with separate wire names.
        ''' getAccountBalance reads ACC_TYPE for its AccountType output.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ACC_TYPE() As String
            Get
                Return Me.ACC_TYPEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ACC_TYPEField, value) <> true) Then
                    Me.ACC_TYPEField = value
                    Me.RaisePropertyChanged("ACC_TYPE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property AccountDescription() As String
            Get
                Return Me.AccountDescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AccountDescriptionField, value) <> true) Then
                    Me.AccountDescriptionField = value
                    Me.RaisePropertyChanged("AccountDescription")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property AccountHomeBranch() As String
            Get
                Return Me.AccountHomeBranchField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AccountHomeBranchField, value) <> true) Then
                    Me.AccountHomeBranchField = value
                    Me.RaisePropertyChanged("AccountHomeBranch")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' getAccountBalance copies this value unchanged into its AccountStatus element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property AccountStatus() As String
            Get
                Return Me.AccountStatusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AccountStatusField, value) <> true) Then
                    Me.AccountStatusField = value
                    Me.RaisePropertyChanged("AccountStatus")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property AccountType() As String
            Get
                Return Me.AccountTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AccountTypeField, value) <> true) Then
                    Me.AccountTypeField = value
                    Me.RaisePropertyChanged("AccountType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Acctopendate() As String
            Get
                Return Me.AcctopendateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AcctopendateField, value) <> true) Then
                    Me.AcctopendateField = value
                    Me.RaisePropertyChanged("Acctopendate")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' getAccountBalance copies this text unchanged into its AccountBalance element, so the
        ''' output format is whatever the service sends.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Avlbal() As String
            Get
                Return Me.AvlbalField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AvlbalField, value) <> true) Then
                    Me.AvlbalField = value
                    Me.RaisePropertyChanged("Avlbal")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' CUST_NAME is separate from ACC_NAME; the AccountName output is taken from ACC_NAME.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CUST_NAME() As String
            Get
                Return Me.CUST_NAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUST_NAMEField, value) <> true) Then
                    Me.CUST_NAMEField = value
                    Me.RaisePropertyChanged("CUST_NAME")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' getAccountBalance copies this into its Currency element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Currency() As String
            Get
                Return Me.CurrencyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CurrencyField, value) <> true) Then
                    Me.CurrencyField = value
                    Me.RaisePropertyChanged("Currency")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CustomerStatus() As String
            Get
                Return Me.CustomerStatusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CustomerStatusField, value) <> true) Then
                    Me.CustomerStatusField = value
                    Me.RaisePropertyChanged("CustomerStatus")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Customernumber() As String
            Get
                Return Me.CustomernumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CustomernumberField, value) <> true) Then
                    Me.CustomernumberField = value
                    Me.RaisePropertyChanged("Customernumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property INT_CAT() As String
            Get
                Return Me.INT_CATField
            End Get
            Set
                If (Object.ReferenceEquals(Me.INT_CATField, value) <> true) Then
                    Me.INT_CATField = value
                    Me.RaisePropertyChanged("INT_CAT")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Micrcode() As String
            Get
                Return Me.MicrcodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MicrcodeField, value) <> true) Then
                    Me.MicrcodeField = value
                    Me.RaisePropertyChanged("Micrcode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ModeofOperation() As String
            Get
                Return Me.ModeofOperationField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ModeofOperationField, value) <> true) Then
                    Me.ModeofOperationField = value
                    Me.RaisePropertyChanged("ModeofOperation")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Shadowfilebal() As String
            Get
                Return Me.ShadowfilebalField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ShadowfilebalField, value) <> true) Then
                    Me.ShadowfilebalField = value
                    Me.RaisePropertyChanged("Shadowfilebal")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Visheshflag() As String
            Get
                Return Me.VisheshflagField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VisheshflagField, value) <> true) Then
                    Me.VisheshflagField = value
                    Me.RaisePropertyChanged("Visheshflag")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' err_code and err_desc are copied unchanged into ErrorCode and ErrorDescription. Nothing
        ''' in this code reads them to decide whether a call succeeded.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property err_code() As String
            Get
                Return Me.err_codeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.err_codeField, value) <> true) Then
                    Me.err_codeField = value
                    Me.RaisePropertyChanged("err_code")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property err_desc() As String
            Get
                Return Me.err_descField
            End Get
            Set
                If (Object.ReferenceEquals(Me.err_descField, value) <> true) Then
                    Me.err_descField = value
                    Me.RaisePropertyChanged("err_desc")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Members are declared in the serializer's ordinal order: uppercase before lowercase, so
        ''' CUST_NAME precedes Currency because 'U' sorts before 'u', and the lowercase err_code,
        ''' err_desc and vipcode come last.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property vipcode() As String
            Get
                Return Me.vipcodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.vipcodeField, value) <> true) Then
                    Me.vipcodeField = value
                    Me.RaisePropertyChanged("vipcode")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same event and hidden-field pattern as in MyObject.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a subclass can raise the event for its own properties. The argument is the
        ''' property name, e.g. "Avlbal", as each setter passes it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
End Namespace
