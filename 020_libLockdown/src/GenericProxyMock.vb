' Implements IGenericProxyService by handing back, for any token and URL, an in-memory stream over
' one fixed XML document instead of fetching anything. The document has a root data element of
' type list holding seven item elements, each with identity, booking, cell and address fields, so
' code that parses the proxy's response can run against known records. The arguments are never
' read and no state is kept, so calls need no particular order.
Imports System.IO

Public Class GenericProxyMock
    Implements IGenericProxyService

    ''' <summary>
    ''' Token and URL are ignored, and every call builds a new stream, so each caller gets its own
    ''' read position and can dispose its stream without affecting any other call.
    ''' </summary>
    Public Function GetHttpStream(Token As String, URL As String) As MemoryStream Implements IGenericProxyService.GetHttpStream
        ' Some items leave ssn, middle_name or zip empty, and one ssn holds two values split by a
        ' semicolon, so parsers meet empty and multi-valued fields here.
        Dim sPlaceholder As String = "<?xml version=""1.0"" encoding=""utf-8""?><data type=""list""><data type=""item""><jacket_number>100001</jacket_number><inmate_number>B16-00001</inmate_number><last_name>SAMPLE</last_name><first_name>ALEX</first_name><middle_name>JORDAN</middle_name><sex>Male</sex><race>White</race><dob>01/01/80</dob><ssn>000-00-0001</ssn><booking_date>11/01/16</booking_date><current_cell>A-1B</current_cell><street>100 EXAMPLE AVE</street><city>SAMPLETOWN</city><state>WI</state><zip>00001</zip></data><data type=""item""><jacket_number>100002</jacket_number><inmate_number>B17-00002</inmate_number><last_name>TESTER</last_name><first_name>BLAKE</first_name><middle_name>LEE</middle_name><sex>Male</sex><race>Black or African American</race><dob>02/02/85</dob><ssn></ssn><booking_date>05/02/17</booking_date><current_cell>A-2T</current_cell><street>200 PLACEHOLDER ST</street><city>FAKETON</city><state>IL</state><zip>00002-0001</zip></data><data type=""item""><jacket_number>100003</jacket_number><inmate_number>B17-00003</inmate_number><last_name>DOE</last_name><first_name>JANE</first_name><middle_name></middle_name><sex>Female</sex><race>White</race><dob>03/03/90</dob><ssn>000000003</ssn><booking_date>06/03/17</booking_date><current_cell>B-1</current_cell><street>300 Mock Rd</street><city>Exampleville</city><state>WI</state><zip></zip></data><data type=""item""><jacket_number>100004</jacket_number><inmate_number>JCA100004-001</inmate_number><last_name>ROE</last_name><first_name>RICHARD</first_name><middle_name>Q</middle_name><sex>Male</sex><race>Unknown</race><dob>04/04/75</dob><ssn>000000004; 000-00-0004</ssn><booking_date>07/04/16</booking_date><current_cell>EMP-EMP</current_cell><street>400 TEST LN APT 1</street><city>SAMPLETOWN</city><state>WI</state><zip>00001</zip></data><data type=""item""><jacket_number>100005</jacket_number><inmate_number>B17-00005</inmate_number><last_name>MOCK</last_name><first_name>MORGAN</first_name><middle_name>A</middle_name><sex>Female</sex><race>White</race><dob>05/05/88</dob><ssn>000-00-0005</ssn><booking_date>05/05/17</booking_date><current_cell>Safekeepers Out-SAMPLE COUNTY JAIL</current_cell><street>500 DEMO ST # 5</street><city>FAKETON</city><state>IA</state><zip>00005</zip></data><data type=""item""><jacket_number>100006</jacket_number><inmate_number>B17-00006</inmate_number><last_name>STUB</last_name><first_name>CASEY</first_name><middle_name>R</middle_name><sex>Male</sex><race>White</race><dob>06/06/60</dob><ssn></ssn><booking_date>01/06/17</booking_date><current_cell>huber transfered out-Example County Jail</current_cell><street>600 RIDGE WAY</street><city>EXAMPLEVILLE</city><state>WI</state><zip>00006</zip></data><data type=""item""><jacket_number>100007</jacket_number><inmate_number>B17-00007</inmate_number><last_name>PLACE</last_name><first_name>TAYLOR</first_name><middle_name>JAMES</middle_name><sex>Male</sex><race>White</race><dob>07/07/95</dob><ssn>000-00-0007</ssn><booking_date>06/07/17</booking_date><current_cell>HOLDING 1-1</current_cell><street>700 STATE ROAD 1</street><city>SAMPLETOWN</city><state>MN</state><zip>00007</zip></data></data>"

        ' Every character in the string is ASCII, so these bytes are also valid for the utf-8
        ' encoding named in the XML header.
        Dim byteArray() As Byte = System.Text.Encoding.ASCII.GetBytes(sPlaceholder)
        ' A MemoryStream built over an existing array starts at position 0 and cannot grow past
        ' that array's length.
        Dim stream As New MemoryStream(byteArray)
        Return stream
    End Function
End Class
