' Holds the data contracts that balance-service replies are deserialized into. MyObject is the
' top-level reply, and its CADATA member is a CA carrying the account fields that
' getAccountBalance copies into its output. Every data property follows one pattern: a private
' backing field, a getter returning it, and a setter that stores a different reference and raises
' PropertyChanged. ExtensionData holds any XML elements the contract does not know, so they
' survive a round trip instead of being dropped.
' Defines the data contract for a customer record exchanged with the account service, and a client
' proxy that calls the service's enquiry operation. The record class exposes 45 string properties.
' Each one is a required data member whose setter stores the new value and raises PropertyChanged
' only when the reference changes, so bound views refresh. Elements that arrive with a record but
' match no member are kept in ExtensionData, so they survive a read, modify and send cycle. The
' client class passes its constructor arguments to ClientBase to pick an endpoint and binding,
' then forwards each CA_Enquiry call through the base channel. A caller builds the client, calls
' CA_Enquiry, then closes the client or aborts it.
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
    
    ''' <summary>
    ''' The contract name and namespace fix the XML element name and namespace on the wire, so they
    ''' must match what the service uses. Serializable also lets the runtime serializers handle the
    ''' type, and DebuggerStepThrough makes the debugger step over its members instead of into every
    ''' accessor.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CE", [Namespace]:="http://schemas.datacontract.org/2004/07/CA_SERVICE")>  _
    Public Class CE
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds incoming elements that match no data member, collected by the data contract
        ''' serializer through IExtensibleDataObject, and written back out when the same instance is
        ''' serialized again. NonSerialized keeps this field out of the field-based runtime
        ''' serialization enabled by Serializable; it does not affect the data contract path.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Each backing field holds raw text, and no member trims, validates or parses it. Members
        ''' are declared, and serialized, in ordinal alphabetical order with uppercase before
        ''' lowercase: COUNTRY precedes City because 'O' (79) is below 'i' (105), and err_code and
        ''' err_desc come last because lowercase 'e' sorts after every uppercase letter.
        ''' </summary>
        Private Address_Line_1Field As String
        
        Private Address_Line_2Field As String
        
        Private Address_Line_3Field As String
        
        Private CIFField As String
        
        Private COUNTRYField As String
        
        Private CityField As String
        
        Private DOM_COUNTRYField As String
        
        Private Date_OF_BirthField As String
        
        Private DistrictField As String
        
        Private EmailField As String
        
        Private FATHERS_NAME_Field As String
        
        Private First_NameField As String
        
        Private GENDER_CODEField As String
        
        Private HOME_BRANCHField As String
        
        Private ID_Issued_AtField As String
        
        Private ID_Issued_DateField As String
        
        Private ID_NumberField As String
        
        Private ID_TypeField As String
        
        Private Land_line_NoField As String
        
        Private Last_NameField As String
        
        Private MARITAL_STATUSField As String
        
        Private MOTHERS_NAMEField As String
        
        Private Middle_NameField As String
        
        Private Mobile_NoField As String
        
        Private NATIONALITYField As String
        
        Private NPA_NON_TRADEField As String
        
        Private NPA_TRADEField As String
        
        Private PAN_NumberField As String
        
        Private PHONE_BUSINESSField As String
        
        Private Pin_codeField As String
        
        Private RESIDENTIAL_STATUSField As String
        
        Private Relative_IndicatorField As String
        
        Private Relative_NameField As String
        
        Private SalutationField As String
        
        Private StateField As String
        
        Private StatusField As String
        
        Private Sub_DistrictField As String
        
        Private UID_NoField As String
        
        Private VIP_CODEField As String
        
        Private VISA_DETAILSField As String
        
        Private VISA_EXP_DATEField As String
        
        Private VISA_ISSUE_BYField As String
        
        Private VISA_ISSUE_DATEField As String
        
        ''' <summary>
        ''' The err_code and err_desc fields travel with the record like every other member, and
        ''' nothing in this class reacts to their content, so a caller has to read them itself to
        ''' act on what they report.
        ''' </summary>
        Private err_codeField As String
        
        Private err_descField As String
        
        ''' <summary>
        ''' Browsable(false) hides this member from property grids. Unlike the data members below,
        ''' assigning it raises no PropertyChanged.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' The serializer assigns this value after reading and reads it before writing.
                ' Assigning Nothing drops the kept elements, so they are not sent back on the next
                ' serialization.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired makes the data contract serializer throw a SerializationException when
        ''' incoming XML lacks this element. Every member of this class carries the same flag, so
        ''' data missing any one of the 45 elements cannot be read. The element name is the property
        ''' name, so renaming a property changes what is expected on the wire.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Address_Line_1() As String
            Get
                Return Me.Address_Line_1Field
            End Get
            Set
                ' Object.ReferenceEquals compares instances, not text. Setting the same string
                ' instance again, or Nothing over Nothing, raises no event, while a separately
                ' built string with equal text counts as a change. For example, if the field holds
                ' "12 Main St" and a caller assigns New String("12 Main St".ToCharArray()), the
                ' field is replaced and PropertyChanged fires although the text is unchanged.
                If (Object.ReferenceEquals(Me.Address_Line_1Field, value) <> true) Then
                    Me.Address_Line_1Field = value
                    ' The field is written before the event is raised, so a handler reading
                    ' Address_Line_1 already sees the new value. The string passed must match the
                    ' property name exactly, because bindings match on it. The same pattern and
                    ' rule hold in every setter below.
                    Me.RaisePropertyChanged("Address_Line_1")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Address_Line_2() As String
            Get
                Return Me.Address_Line_2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Address_Line_2Field, value) <> true) Then
                    Me.Address_Line_2Field = value
                    Me.RaisePropertyChanged("Address_Line_2")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Address_Line_3() As String
            Get
                Return Me.Address_Line_3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Address_Line_3Field, value) <> true) Then
                    Me.Address_Line_3Field = value
                    Me.RaisePropertyChanged("Address_Line_3")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CIF() As String
            Get
                Return Me.CIFField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CIFField, value) <> true) Then
                    Me.CIFField = value
                    Me.RaisePropertyChanged("CIF")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property COUNTRY() As String
            Get
                Return Me.COUNTRYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.COUNTRYField, value) <> true) Then
                    Me.COUNTRYField = value
                    Me.RaisePropertyChanged("COUNTRY")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property City() As String
            Get
                Return Me.CityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CityField, value) <> true) Then
                    Me.CityField = value
                    Me.RaisePropertyChanged("City")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property DOM_COUNTRY() As String
            Get
                Return Me.DOM_COUNTRYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DOM_COUNTRYField, value) <> true) Then
                    Me.DOM_COUNTRYField = value
                    Me.RaisePropertyChanged("DOM_COUNTRY")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Date_OF_Birth is text rather than a date, so any string is accepted, including an empty
        ''' one, and no format or culture is applied. A caller that needs a date must parse it.
        ''' ID_Issued_Date and the VISA date members behave the same way.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Date_OF_Birth() As String
            Get
                Return Me.Date_OF_BirthField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Date_OF_BirthField, value) <> true) Then
                    Me.Date_OF_BirthField = value
                    Me.RaisePropertyChanged("Date_OF_Birth")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property District() As String
            Get
                Return Me.DistrictField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DistrictField, value) <> true) Then
                    Me.DistrictField = value
                    Me.RaisePropertyChanged("District")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Email() As String
            Get
                Return Me.EmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmailField, value) <> true) Then
                    Me.EmailField = value
                    Me.RaisePropertyChanged("Email")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property FATHERS_NAME_() As String
            Get
                Return Me.FATHERS_NAME_Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.FATHERS_NAME_Field, value) <> true) Then
                    Me.FATHERS_NAME_Field = value
                    Me.RaisePropertyChanged("FATHERS_NAME_")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property First_Name() As String
            Get
                Return Me.First_NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.First_NameField, value) <> true) Then
                    Me.First_NameField = value
                    Me.RaisePropertyChanged("First_Name")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property GENDER_CODE() As String
            Get
                Return Me.GENDER_CODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.GENDER_CODEField, value) <> true) Then
                    Me.GENDER_CODEField = value
                    Me.RaisePropertyChanged("GENDER_CODE")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property HOME_BRANCH() As String
            Get
                Return Me.HOME_BRANCHField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HOME_BRANCHField, value) <> true) Then
                    Me.HOME_BRANCHField = value
                    Me.RaisePropertyChanged("HOME_BRANCH")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID_Issued_At() As String
            Get
                Return Me.ID_Issued_AtField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ID_Issued_AtField, value) <> true) Then
                    Me.ID_Issued_AtField = value
                    Me.RaisePropertyChanged("ID_Issued_At")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID_Issued_Date() As String
            Get
                Return Me.ID_Issued_DateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ID_Issued_DateField, value) <> true) Then
                    Me.ID_Issued_DateField = value
                    Me.RaisePropertyChanged("ID_Issued_Date")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID_Number() As String
            Get
                Return Me.ID_NumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ID_NumberField, value) <> true) Then
                    Me.ID_NumberField = value
                    Me.RaisePropertyChanged("ID_Number")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property ID_Type() As String
            Get
                Return Me.ID_TypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ID_TypeField, value) <> true) Then
                    Me.ID_TypeField = value
                    Me.RaisePropertyChanged("ID_Type")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Land_line_No() As String
            Get
                Return Me.Land_line_NoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Land_line_NoField, value) <> true) Then
                    Me.Land_line_NoField = value
                    Me.RaisePropertyChanged("Land_line_No")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Last_Name() As String
            Get
                Return Me.Last_NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Last_NameField, value) <> true) Then
                    Me.Last_NameField = value
                    Me.RaisePropertyChanged("Last_Name")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property MARITAL_STATUS() As String
            Get
                Return Me.MARITAL_STATUSField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MARITAL_STATUSField, value) <> true) Then
                    Me.MARITAL_STATUSField = value
                    Me.RaisePropertyChanged("MARITAL_STATUS")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property MOTHERS_NAME() As String
            Get
                Return Me.MOTHERS_NAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MOTHERS_NAMEField, value) <> true) Then
                    Me.MOTHERS_NAMEField = value
                    Me.RaisePropertyChanged("MOTHERS_NAME")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Middle_Name() As String
            Get
                Return Me.Middle_NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Middle_NameField, value) <> true) Then
                    Me.Middle_NameField = value
                    Me.RaisePropertyChanged("Middle_Name")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Mobile_No() As String
            Get
                Return Me.Mobile_NoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Mobile_NoField, value) <> true) Then
                    Me.Mobile_NoField = value
                    Me.RaisePropertyChanged("Mobile_No")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property NATIONALITY() As String
            Get
                Return Me.NATIONALITYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NATIONALITYField, value) <> true) Then
                    Me.NATIONALITYField = value
                    Me.RaisePropertyChanged("NATIONALITY")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property NPA_NON_TRADE() As String
            Get
                Return Me.NPA_NON_TRADEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NPA_NON_TRADEField, value) <> true) Then
                    Me.NPA_NON_TRADEField = value
                    Me.RaisePropertyChanged("NPA_NON_TRADE")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property NPA_TRADE() As String
            Get
                Return Me.NPA_TRADEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NPA_TRADEField, value) <> true) Then
                    Me.NPA_TRADEField = value
                    Me.RaisePropertyChanged("NPA_TRADE")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property PAN_Number() As String
            Get
                Return Me.PAN_NumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PAN_NumberField, value) <> true) Then
                    Me.PAN_NumberField = value
                    Me.RaisePropertyChanged("PAN_Number")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property PHONE_BUSINESS() As String
            Get
                Return Me.PHONE_BUSINESSField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PHONE_BUSINESSField, value) <> true) Then
                    Me.PHONE_BUSINESSField = value
                    Me.RaisePropertyChanged("PHONE_BUSINESS")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Pin_code() As String
            Get
                Return Me.Pin_codeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Pin_codeField, value) <> true) Then
                    Me.Pin_codeField = value
                    Me.RaisePropertyChanged("Pin_code")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property RESIDENTIAL_STATUS() As String
            Get
                Return Me.RESIDENTIAL_STATUSField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RESIDENTIAL_STATUSField, value) <> true) Then
                    Me.RESIDENTIAL_STATUSField = value
                    Me.RaisePropertyChanged("RESIDENTIAL_STATUS")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Relative_Indicator() As String
            Get
                Return Me.Relative_IndicatorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Relative_IndicatorField, value) <> true) Then
                    Me.Relative_IndicatorField = value
                    Me.RaisePropertyChanged("Relative_Indicator")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Relative_Name() As String
            Get
                Return Me.Relative_NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Relative_NameField, value) <> true) Then
                    Me.Relative_NameField = value
                    Me.RaisePropertyChanged("Relative_Name")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Salutation() As String
            Get
                Return Me.SalutationField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SalutationField, value) <> true) Then
                    Me.SalutationField = value
                    Me.RaisePropertyChanged("Salutation")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property State() As String
            Get
                Return Me.StateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StateField, value) <> true) Then
                    Me.StateField = value
                    Me.RaisePropertyChanged("State")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Status is stored as free text like every other member, and the class enforces no set of
        ''' allowed values or transitions between them.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Status() As String
            Get
                Return Me.StatusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.StatusField, value) <> true) Then
                    Me.StatusField = value
                    Me.RaisePropertyChanged("Status")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property Sub_District() As String
            Get
                Return Me.Sub_DistrictField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Sub_DistrictField, value) <> true) Then
                    Me.Sub_DistrictField = value
                    Me.RaisePropertyChanged("Sub_District")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property UID_No() As String
            Get
                Return Me.UID_NoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UID_NoField, value) <> true) Then
                    Me.UID_NoField = value
                    Me.RaisePropertyChanged("UID_No")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property VIP_CODE() As String
            Get
                Return Me.VIP_CODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VIP_CODEField, value) <> true) Then
                    Me.VIP_CODEField = value
                    Me.RaisePropertyChanged("VIP_CODE")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property VISA_DETAILS() As String
            Get
                Return Me.VISA_DETAILSField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VISA_DETAILSField, value) <> true) Then
                    Me.VISA_DETAILSField = value
                    Me.RaisePropertyChanged("VISA_DETAILS")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property VISA_EXP_DATE() As String
            Get
                Return Me.VISA_EXP_DATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VISA_EXP_DATEField, value) <> true) Then
                    Me.VISA_EXP_DATEField = value
                    Me.RaisePropertyChanged("VISA_EXP_DATE")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property VISA_ISSUE_BY() As String
            Get
                Return Me.VISA_ISSUE_BYField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VISA_ISSUE_BYField, value) <> true) Then
                    Me.VISA_ISSUE_BYField = value
                    Me.RaisePropertyChanged("VISA_ISSUE_BY")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property VISA_ISSUE_DATE() As String
            Get
                Return Me.VISA_ISSUE_DATEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VISA_ISSUE_DATEField, value) <> true) Then
                    Me.VISA_ISSUE_DATEField = value
                    Me.RaisePropertyChanged("VISA_ISSUE_DATE")
                End If
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        ''' Declaring the event this way makes VB create a hidden delegate field named
        ''' PropertyChangedEvent, which RaisePropertyChanged reads directly. Handlers added with
        ''' AddHandler are combined into that delegate and run in the order they were added.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raises PropertyChanged with this instance as sender. Because it is Protected, a derived
        ''' class can signal a change without going through a setter. A name that matches no
        ''' property still raises the event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate to a local first means a handler removed on another thread
            ' between the check and the call cannot leave Nothing to be invoked. The local copy
            ' keeps the handler list as it was when read.
            Dim changedHandler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing, and the method returns without
            ' allocating event arguments.
            If (Not (changedHandler) Is Nothing) Then
                ' Each call allocates new event arguments. Handlers run synchronously on the
                ' setter's thread, so an exception from a handler propagates out of the property
                ' setter after the field has already changed.
                changedHandler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class Service1Client
        Inherits System.ServiceModel.ClientBase(Of BririTec.AccountBalanceWebService.IService1)
        Implements BririTec.AccountBalanceWebService.IService1
        
        ''' <summary>
        ''' With no arguments, ClientBase looks up the endpoint for the IService1 contract in the
        ''' application configuration. It throws InvalidOperationException when no such endpoint, or
        ''' more than one, is configured; in that case one of the named overloads below is needed.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects the configured endpoint whose name equals endpointConfigurationName and takes
        ''' its address, binding and behaviors from configuration. An unknown name throws when the
        ''' client is constructed.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the named configuration but replaces its address with remoteAddress, which must
        ''' parse as an absolute URI. The binding and behaviors still come from configuration, so
        ''' one configured endpoint can be pointed at another host without editing the config file.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the overload above, but takes an EndpointAddress, which can carry an identity
        ''' and headers as well as the URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code with no configuration lookup. The binding's transport
        ''' scheme must agree with the address scheme, or opening the channel fails.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Sends the reference number, account number and bank code and returns the service reply.
        ''' ACCOUNT is a 64-bit integer, so the account number travels as a number: digits written
        ''' as 00123 are sent as 123, and values above 9,223,372,036,854,775,807 cannot be passed.
        ''' </summary>
        Public Function CA_Enquiry(ByVal ref_no As String, ByVal ACCOUNT As Long, ByVal bank As String) As BririTec.AccountBalanceWebService.MyObject Implements BririTec.AccountBalanceWebService.IService1.CA_Enquiry
            ' If Open was not called, the first call through Channel opens the client
            ' automatically, and later calls reuse the same channel. Network and service failures
            ' surface here as CommunicationException, TimeoutException or FaultException. A
            ' faulted client cannot be used again, so the caller must abort it and construct a new
            ' one.
            Return MyBase.Channel.CA_Enquiry(ref_no, ACCOUNT, bank)
        End Function
    End Class
End Namespace
