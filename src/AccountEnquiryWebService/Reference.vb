' Defines the customer record returned by the account enquiry service and two WCF client proxies:
' one for that enquiry and one for posting a transfer. A caller creates a Service1Client, which
' gets its endpoint either from configuration or from an explicit binding and address. Each
' operation then forwards its arguments unchanged over the client's channel to the matching
' IService1 contract. The enquiry reply is deserialized into MyObject, whose data members are all
' strings, and any elements the contract does not know are kept in ExtensionData. Setters raise
' PropertyChanged so the record can be bound to a UI. The only order the code requires is the
' usual WCF client lifetime: create, call, then close or abort.
Option Strict On
Option Explicit On


Namespace AccountEnquiryWebService
    
    ''' <summary>
    ''' MyObject is the data contract for the enquiry reply. The Name and Namespace given in the
    ''' attribute, not the VB class name, are what must match the service's XML, so the class can be
    ''' renamed but those two values cannot. Serializable also lets the record pass through the
    ''' binary formatter, which is why the extension field below is marked NonSerialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MyObject", [Namespace]:="http://schemas.datacontract.org/2004/07/CustomerEnquiry"),  _
     System.SerializableAttribute()>  _
    Public Class MyObject
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds any elements in the reply that match no data member here. The
        ''' DataContractSerializer fills it through IExtensibleDataObject and writes it back out if
        ''' the same instance is serialized again, so members the service adds later survive a round
        ''' trip. NonSerialized only keeps it out of the binary formatter path.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Each backing field holds the string exactly as received. Nothing in this class trims,
        ''' validates or parses it, so values such as dob, VISA_EXP_DATE or mobnum arrive as text
        ''' and any conversion is the caller's job.
        ''' </summary>
        Private COUNTRYField As String
        
        Private CUSTOMER_TYPEField As String
        
        Private DOM_COUNTRYField As String
        
        Private DateTimeField As String
        
        Private FATHER_NAMEField As String
        
        Private GENDER_CODEField As String
        
        Private HOME_BRANCHField As String
        
        Private MARITAL_STATUSField As String
        
        Private MOTHER_NAMEField As String
        
        Private NATIONALITYField As String
        
        Private NPA_NON_TRADEField As String
        
        Private NPA_TRADEField As String
        
        Private PHONE_BUSINESSField As String
        
        Private RESIDENTIAL_STATUSField As String
        
        Private StatusField As String
        
        Private TITLE_CODEField As String
        
        Private VIP_CODEField As String
        
        Private VISA_DETAILSField As String
        
        Private VISA_EXP_DATEField As String
        
        Private VISA_ISSUE_BYField As String
        
        Private VISA_ISSUE_DATEField As String
        
        Private accountField As String
        
        Private address1Field As String
        
        Private address2Field As String
        
        Private address3Field As String
        
        Private cifField As String
        
        Private cityField As String
        
        Private districtField As String
        
        Private dobField As String
        
        Private emailField As String
        
        Private errorField As String
        
        Private firstnameField As String
        
        Private idissued_dateField As String
        
        Private idissuedatField As String
        
        Private idnumField As String
        
        Private idtypeField As String
        
        Private landnumField As String
        
        Private lnameField As String
        
        Private midnameField As String
        
        Private mobnumField As String
        
        Private pannumField As String
        
        Private pincodeField As String
        
        Private relativeindiField As String
        
        Private relativenameField As String
        
        Private salutationField As String
        
        Private stateField As String
        
        Private subdistField As String
        
        Private uidnumField As String
        
        ''' <summary>
        ''' Browsable(false) hides ExtensionData from property grids and designers, since it is
        ''' serializer plumbing rather than customer data.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' The whole extension object is replaced, and unlike the data members no
                ' PropertyChanged is raised for it.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A DataMember without a Name uses the property name as the XML element name, so renaming
        ''' a property changes the wire contract. IsRequired makes deserialization throw a
        ''' SerializationException when the reply omits this element, although an element sent as
        ''' nil still yields Nothing. With no Order set, members are read and written in ordinal
        ''' name order, capitals first: DOM_COUNTRY precedes DateTime because O sorts before a, and
        ''' every upper-case name precedes account.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property COUNTRY() As String
            Get
                Return Me.COUNTRYField
            End Get
            Set
                ' ReferenceEquals compares string instances, not their text. Assigning the same
                ' instance, or Nothing over Nothing, is ignored. Assigning a different instance
                ' with equal text, for example a runtime-built "X1" over a stored "X1", still
                ' stores it and raises PropertyChanged.
                If (Object.ReferenceEquals(Me.COUNTRYField, value) <> true) Then
                    Me.COUNTRYField = value
                    ' The string passed must equal the property name exactly so that bound
                    ' controls refresh the right member, so renaming the property means updating
                    ' this literal too.
                    Me.RaisePropertyChanged("COUNTRY")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property CUSTOMER_TYPE() As String
            Get
                Return Me.CUSTOMER_TYPEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CUSTOMER_TYPEField, value) <> true) Then
                    Me.CUSTOMER_TYPEField = value
                    Me.RaisePropertyChanged("CUSTOMER_TYPE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        ''' A property named DateTime hides the System.DateTime type inside this class, so any code
        ''' added here must write System.DateTime to reach the type.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property DateTime() As String
            Get
                Return Me.DateTimeField
            End Get
            Set
                ' The service's timestamp is kept as text, and no time zone or format handling
                ' happens here.
                If (Object.ReferenceEquals(Me.DateTimeField, value) <> true) Then
                    Me.DateTimeField = value
                    Me.RaisePropertyChanged("DateTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property FATHER_NAME() As String
            Get
                Return Me.FATHER_NAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FATHER_NAMEField, value) <> true) Then
                    Me.FATHER_NAMEField = value
                    Me.RaisePropertyChanged("FATHER_NAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property MOTHER_NAME() As String
            Get
                Return Me.MOTHER_NAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MOTHER_NAMEField, value) <> true) Then
                    Me.MOTHER_NAMEField = value
                    Me.RaisePropertyChanged("MOTHER_NAME")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        ''' <summary>
        ''' Status and error are plain strings to which this class gives no meaning. Deciding
        ''' whether the enquiry succeeded is left to whoever reads them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property TITLE_CODE() As String
            Get
                Return Me.TITLE_CODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me.TITLE_CODEField, value) <> true) Then
                    Me.TITLE_CODEField = value
                    Me.RaisePropertyChanged("TITLE_CODE")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
        
        ''' <summary>
        ''' account comes back as a String even though CustomerEnquir sends the number as a Long, so
        ''' comparing the two needs a conversion on one side.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property account() As String
            Get
                Return Me.accountField
            End Get
            Set
                If (Object.ReferenceEquals(Me.accountField, value) <> true) Then
                    Me.accountField = value
                    Me.RaisePropertyChanged("account")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property address1() As String
            Get
                Return Me.address1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.address1Field, value) <> true) Then
                    Me.address1Field = value
                    Me.RaisePropertyChanged("address1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property address2() As String
            Get
                Return Me.address2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.address2Field, value) <> true) Then
                    Me.address2Field = value
                    Me.RaisePropertyChanged("address2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property address3() As String
            Get
                Return Me.address3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.address3Field, value) <> true) Then
                    Me.address3Field = value
                    Me.RaisePropertyChanged("address3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property cif() As String
            Get
                Return Me.cifField
            End Get
            Set
                If (Object.ReferenceEquals(Me.cifField, value) <> true) Then
                    Me.cifField = value
                    Me.RaisePropertyChanged("cif")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property city() As String
            Get
                Return Me.cityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.cityField, value) <> true) Then
                    Me.cityField = value
                    Me.RaisePropertyChanged("city")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property district() As String
            Get
                Return Me.districtField
            End Get
            Set
                If (Object.ReferenceEquals(Me.districtField, value) <> true) Then
                    Me.districtField = value
                    Me.RaisePropertyChanged("district")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property dob() As String
            Get
                Return Me.dobField
            End Get
            Set
                If (Object.ReferenceEquals(Me.dobField, value) <> true) Then
                    Me.dobField = value
                    Me.RaisePropertyChanged("dob")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property email() As String
            Get
                Return Me.emailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.emailField, value) <> true) Then
                    Me.emailField = value
                    Me.RaisePropertyChanged("email")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets are needed because Error is a VB keyword, but they are not part of the
        ''' name, so the XML element and the name raised below are both error.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property [error]() As String
            Get
                Return Me.errorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.errorField, value) <> true) Then
                    Me.errorField = value
                    ' The literal is error without brackets, matching the member name that binding
                    ' clients see.
                    Me.RaisePropertyChanged("error")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The name members firstname, midname and lname are separate required elements, so a reply
        ''' that leaves one out fails deserialization as a whole rather than yielding a partial
        ''' record.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property firstname() As String
            Get
                Return Me.firstnameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.firstnameField, value) <> true) Then
                    Me.firstnameField = value
                    Me.RaisePropertyChanged("firstname")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property idissued_date() As String
            Get
                Return Me.idissued_dateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.idissued_dateField, value) <> true) Then
                    Me.idissued_dateField = value
                    Me.RaisePropertyChanged("idissued_date")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property idissuedat() As String
            Get
                Return Me.idissuedatField
            End Get
            Set
                If (Object.ReferenceEquals(Me.idissuedatField, value) <> true) Then
                    Me.idissuedatField = value
                    Me.RaisePropertyChanged("idissuedat")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' idnum, idtype, idissuedat and idissued_date are independent strings, and nothing here
        ''' checks that they are consistent with one another.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property idnum() As String
            Get
                Return Me.idnumField
            End Get
            Set
                If (Object.ReferenceEquals(Me.idnumField, value) <> true) Then
                    Me.idnumField = value
                    Me.RaisePropertyChanged("idnum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property idtype() As String
            Get
                Return Me.idtypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.idtypeField, value) <> true) Then
                    Me.idtypeField = value
                    Me.RaisePropertyChanged("idtype")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property landnum() As String
            Get
                Return Me.landnumField
            End Get
            Set
                If (Object.ReferenceEquals(Me.landnumField, value) <> true) Then
                    Me.landnumField = value
                    Me.RaisePropertyChanged("landnum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property lname() As String
            Get
                Return Me.lnameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.lnameField, value) <> true) Then
                    Me.lnameField = value
                    Me.RaisePropertyChanged("lname")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property midname() As String
            Get
                Return Me.midnameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.midnameField, value) <> true) Then
                    Me.midnameField = value
                    Me.RaisePropertyChanged("midname")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property mobnum() As String
            Get
                Return Me.mobnumField
            End Get
            Set
                If (Object.ReferenceEquals(Me.mobnumField, value) <> true) Then
                    Me.mobnumField = value
                    Me.RaisePropertyChanged("mobnum")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property pannum() As String
            Get
                Return Me.pannumField
            End Get
            Set
                If (Object.ReferenceEquals(Me.pannumField, value) <> true) Then
                    Me.pannumField = value
                    Me.RaisePropertyChanged("pannum")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' pincode stays a String, so any leading zeros the service sends are preserved.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property pincode() As String
            Get
                Return Me.pincodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.pincodeField, value) <> true) Then
                    Me.pincodeField = value
                    Me.RaisePropertyChanged("pincode")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property relativeindi() As String
            Get
                Return Me.relativeindiField
            End Get
            Set
                If (Object.ReferenceEquals(Me.relativeindiField, value) <> true) Then
                    Me.relativeindiField = value
                    Me.RaisePropertyChanged("relativeindi")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property relativename() As String
            Get
                Return Me.relativenameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.relativenameField, value) <> true) Then
                    Me.relativenameField = value
                    Me.RaisePropertyChanged("relativename")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property salutation() As String
            Get
                Return Me.salutationField
            End Get
            Set
                If (Object.ReferenceEquals(Me.salutationField, value) <> true) Then
                    Me.salutationField = value
                    Me.RaisePropertyChanged("salutation")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property state() As String
            Get
                Return Me.stateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.stateField, value) <> true) Then
                    Me.stateField = value
                    Me.RaisePropertyChanged("state")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property subdist() As String
            Get
                Return Me.subdistField
            End Get
            Set
                If (Object.ReferenceEquals(Me.subdistField, value) <> true) Then
                    Me.subdistField = value
                    Me.RaisePropertyChanged("subdist")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' uidnum is the last member in ordinal order, so it is the final element the serializer
        ''' expects before the object ends.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property uidnum() As String
            Get
                Return Me.uidnumField
            End Get
            Set
                If (Object.ReferenceEquals(Me.uidnumField, value) <> true) Then
                    Me.uidnumField = value
                    Me.RaisePropertyChanged("uidnum")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' VB backs this event with a hidden field named PropertyChangedEvent, which
        ''' RaisePropertyChanged reads directly. Handlers added with AddHandler go into that field.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every data member setter funnels through this method after storing its new value. It is
        ''' Protected so a derived class can raise the event for members of its own.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate to a local first means a handler removed on another thread
            ' between the test and the call cannot leave a Nothing to invoke.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers nothing is raised, but the value was already stored. During
            ' deserialization the serializer calls these setters on a fresh instance that has no
            ' handlers yet, so no events fire then.
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers run synchronously on the thread that called the setter, so a slow or
                ' throwing handler delays or aborts that assignment's caller.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Proxy for the enquiry contract. ClientBase owns the underlying channel and its open, close
    ''' and abort lifetime, and implementing IService1 lets callers depend on the interface rather
    ''' than the proxy.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Service1Client
        Inherits System.ServiceModel.ClientBase(Of BririTec.AccountEnquiryWebService.IService1)
        Implements BririTec.AccountEnquiryWebService.IService1
        
        ''' <summary>
        ''' Reads the endpoint from the application configuration whose contract is
        ''' AccountEnquiryWebService.IService1. This fails if configuration has no such endpoint, or
        ''' has more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects the configured endpoint element with this name, which is needed when several
        ''' endpoints share the contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the named configuration for binding and behaviour but overrides its address. The
        ''' string must be a well-formed absolute URI or construction throws.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Takes binding and address wholly from code, so no configuration entry is needed.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' A single synchronous request and reply. Service faults surface as FaultException, and
        ''' transport problems as CommunicationException or TimeoutException. After a fault the
        ''' client is unusable and should be aborted rather than closed.
        ''' </summary>
        Public Function CustomerEnquir(ByVal LS_RRN As String, ByVal ACCOUNT_NO As Long) As BririTec.AccountEnquiryWebService.MyObject Implements BririTec.AccountEnquiryWebService.IService1.CustomerEnquir
            ' The channel opens on first use and the arguments pass by position. Because
            ' ACCOUNT_NO is a Long, an account typed as 00123 reaches the service as 123.
            Return MyBase.Channel.CustomerEnquir(LS_RRN, ACCOUNT_NO)
        End Function
    End Class
End Namespace

Namespace MoneyTransferWebService
    
    ''' <summary>
    ''' Proxy for the transfer contract. It shares the class name Service1Client with the enquiry
    ''' proxy, so code that imports both namespaces must qualify which one it means.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Service1Client
        Inherits System.ServiceModel.ClientBase(Of BririTec.MoneyTransferWebService.IService1)
        Implements BririTec.MoneyTransferWebService.IService1
        
        ''' <summary>
        ''' Looks up the configured endpoint whose contract is MoneyTransferWebService.IService1,
        ''' with the same rule that exactly one must match.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client from a binding and address given in code, bypassing configuration.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' The nine arguments go out in exactly this order. acc_d and acc_c are both String, so
        ''' swapping them still compiles and only a careful reading catches it. txn_amnt and
        ''' comm_amnt are Integer, so they carry whole numbers up to 2,147,483,647. A Decimal must
        ''' pass through CInt under Option Strict, and CInt rounds halves to even: 12.5 becomes 12
        ''' and 13.5 becomes 14.
        ''' </summary>
        Public Function Posting_TXN(ByVal reference As String, ByVal txn_type As String, ByVal acc_d As String, ByVal acc_c As String, ByVal curr As String, ByVal narration As String, ByVal txn_amnt As Integer, ByVal comm_amnt As Integer, ByVal recon_ref As String) As String Implements BririTec.MoneyTransferWebService.IService1.Posting_TXN
            ' The reply string is returned as is. The proxy throws only for faults and transport
            ' errors, so any status the service puts inside the string must be checked by the
            ' caller.
            Return MyBase.Channel.Posting_TXN(reference, txn_type, acc_d, acc_c, curr, narration, txn_amnt, comm_amnt, recon_ref)
        End Function
    End Class
End Namespace
