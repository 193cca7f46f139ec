Imports clDatabase

Partial Public Class SearchQueryTests

    ''' <summary>
    ''' A parameter added with its test left out tests Equal, or, given an order, only sorts: of all
    ''' residents' accounts the resident's are found, by their numbers descending.
    ''' </summary>
    <Fact>
    Public Sub AParameterWithItsTestLeftOutTestsEqualOrGivenAnOrderOnlySorts()
        Dim db As Database = _Fixture.SiteDatabase()
        Try
            NewResident(db, 3100)
            Dim entity As Integer = NewResident(db, 3100, 3000, 3200)
            db.AddSelectParameter("EntityID", entity)
            db.AddSelectParameter("AccountNumber", 0, , SearchParameter.OrderCriteriaEnum.Descending)
            Assert.Equal({3200, 3100, 3000}, Find(db).Accounts.Select(Function(r) CInt(r.AccountNumber)))
        Finally
            db.CloseConnection()
        End Try
    End Sub

End Class
