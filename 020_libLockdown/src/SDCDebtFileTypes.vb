' Classes that XmlSerializer maps to and from elements in the SDC namespace. A debtor record nests
' an Individual, whose PrimaryDebtor carries one identification element, a name, a US address and
' any number of phones. ErrorList holds the Error entries of an error file. Every class declares
' the same namespace, so child elements are read and written in it, and the anonymous types appear
' only as inline element content, never as named types. The properties do no checking, so the
' caller must fill in and format every value before serializing.
Imports System.Xml.Serialization

' The element types of the SDC debt file (namespace http://www.revenue.wi.gov) that SDCDebtFile
' writes and SDCFileError reads, in the form of the xsd-generated types beside them (SDCSchema.vb).

<System.SerializableAttribute(),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.revenue.wi.gov")>
Public Class DebtFileTypeDebtor
    ''' <summary>
    ''' The transaction type is a wrapper class rather than the enum itself, so the enum value
    ''' becomes the text of the TranType element.
    ''' </summary>
    Public Property TranType As XMLTransactionType
    Public Property DebtID As Integer
    Public Property AgencyID As String
    Public Property AIN As String
    ''' <summary>
    ''' The amounts and the assessment date are strings, so they are written exactly as the caller
    ''' formatted them, with no numeric or date formatting applied here.
    ''' </summary>
    Public Property DebtOriginalAmt As String
    Public Property DebtAmtPrincipal As String
    Public Property DebtAssessmentDate As String
    Public Property Estimate As YesNoType
    Public Property DebtShortDescription As String
    Public Property DebtLongDescription As String
    Public Property Individual As DebtFileTypeDebtorIndividual
End Class

<System.SerializableAttribute(),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.revenue.wi.gov")>
Public Class DebtFileTypeDebtorIndividual
    Public Property PrimaryDebtor As IndividualDebtorType
End Class

<System.SerializableAttribute(),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.revenue.wi.gov")>
Public Class XMLTransactionType
    <System.Xml.Serialization.XmlTextAttribute()>
    Public Property TransactionValue As TransEnumType
End Class

''' <summary>
''' DLNorSSN is written as the element that DLNorSSNChoice names: DriversLicenseNumber, SSN or FEIN.
''' </summary>
<System.SerializableAttribute(),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.revenue.wi.gov")>
Public Class IndividualDebtorType
    ''' <summary>
    ''' Before serializing, DLNorSSNChoice must be set to the member naming the element wanted. When
    ''' reading, the serializer sets that member from whichever of the three elements it finds.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("DriversLicenseNumber", GetType(String)),
     System.Xml.Serialization.XmlElementAttribute("FEIN", GetType(String)),
     System.Xml.Serialization.XmlElementAttribute("SSN", GetType(String)),
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("DLNorSSNChoice")>
    Public Property DLNorSSN As String
    ''' <summary>
    ''' The choice is kept out of the XML itself; it only steers which element name DLNorSSN takes.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property DLNorSSNChoice As ItemChoiceType
    Public Property Name As IndividualNameType
    Public Property Address As DebtorAddressType
    ''' <summary>
    ''' The array is written as repeated Phone elements with no wrapper element. A Nothing array
    ''' writes no Phone element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Phone")>
    Public Property Phone As PhoneType()
End Class

<System.SerializableAttribute(),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.revenue.wi.gov")>
Public Class IndividualNameType
    Public Property FirstName As String
    Public Property MiddleInitial As String
    Public Property LastName As String
End Class

<System.SerializableAttribute(),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.revenue.wi.gov")>
Public Class DebtorAddressType
    Public Property USAddress As USAddressType
End Class

<System.SerializableAttribute(),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.revenue.wi.gov")>
Public Class USAddressType
    Public Property AddressLine1 As String
    Public Property City As String
    Public Property State As String
    Public Property ZIPCode As String
End Class

<System.SerializableAttribute(),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.revenue.wi.gov")>
Public Class PhoneType
    ''' <summary>
    ''' Together with the text value below, each phone comes out as one Phone element with PhoneID
    ''' as an attribute and the number as its content.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property PhoneID As PhoneTypePhoneID
    <System.Xml.Serialization.XmlTextAttribute()>
    Public Property Value As String
End Class

<System.SerializableAttribute(),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.revenue.wi.gov")>
Public Class ErrorList
    ''' <summary>
    ''' Each Error element becomes one array entry on reading. A file with no Error elements leaves
    ''' the array Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Error")>
    Public Property [Error] As ErrorListError()
End Class

<System.SerializableAttribute(),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.revenue.wi.gov")>
Public Class ErrorListError
    Public Property ErrorMessage As String
End Class
