''' <summary>
''' A state of the United States, as chosen for a visitor's driver license.
''' </summary>
Public Class State

    Public ReadOnly Abbreviation As String
    Public ReadOnly Name As String

    Public Sub New(ByVal Abbreviation As String, ByVal Name As String)
        Me.Abbreviation = Abbreviation
        Me.Name = Name
    End Sub

    Public Overrides Function ToString() As String
        Return Abbreviation
    End Function

    ''' <summary>
    ''' The fifty states and the District of Columbia, in alphabetical order of abbreviation.
    ''' </summary>
    Public Shared Function GetStates() As State()
        Dim Codes() As String = Split("AK|Alaska,AL|Alabama,AR|Arkansas,AZ|Arizona,CA|California,CO|Colorado,CT|Connecticut,DC|District of Columbia,DE|Delaware,FL|Florida,GA|Georgia,HI|Hawaii,IA|Iowa,ID|Idaho,IL|Illinois,IN|Indiana,KS|Kansas,KY|Kentucky,LA|Louisiana,MA|Massachusetts,MD|Maryland,ME|Maine,MI|Michigan,MN|Minnesota,MO|Missouri,MS|Mississippi,MT|Montana,NC|North Carolina,ND|North Dakota,NE|Nebraska,NH|New Hampshire,NJ|New Jersey,NM|New Mexico,NV|Nevada,NY|New York,OH|Ohio,OK|Oklahoma,OR|Oregon,PA|Pennsylvania,RI|Rhode Island,SC|South Carolina,SD|South Dakota,TN|Tennessee,TX|Texas,UT|Utah,VA|Virginia,VT|Vermont,WA|Washington,WI|Wisconsin,WV|West Virginia,WY|Wyoming", ",")
        Dim States(Codes.Length - 1) As State
        For i As Integer = 0 To Codes.Length - 1
            Dim Parts() As String = Split(Codes(i), "|")
            States(i) = New State(Parts(0), Parts(1))
        Next
        Return States
    End Function

End Class
