''' <summary>
''' Imports the order files that site customers leave in their customer folders
''' (FinancialEntity.GetCustomerIOPath): each Order*.txt (Order*.xml for the XML formats) is read by
''' CustomerOrderImport in the customer's import format into the first inventory location, with the
''' duplicate check on, and then moved to the folder's Archive, or to Failures when it failed.
''' ImportOrders returns the warnings and errors of all files.
''' </summary>
Public Class AutomaticOrderImporter

    Public Function ImportOrders() As String
        Dim Warnings As New System.Text.StringBuilder
        Dim Customers As New FinancialEntityList
        Customers.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.CustomerSite)
        For Each Customer As FinancialEntity In Customers
            Dim Detail As CustomerDetail = Customer.GetCustomerDetail()
            If Detail Is Nothing Then Continue For
            Dim Folder As New IO.DirectoryInfo(Customer.GetCustomerIOPath(False))
            If Not Folder.Exists Then Continue For
            Dim IsXml As Boolean = Detail.ImportFormat = TFOrderIO.OrderFormatEnum.XML OrElse Detail.ImportFormat = TFOrderIO.OrderFormatEnum.stdXmlFormat
            For Each OrderFile As IO.FileInfo In Folder.GetFiles(If(IsXml, "Order*.xml", "Order*.txt"))
                Dim Target As String = "Archive"
                Try
                    Warnings.Append(Customer.CustomerOrderImport(OrderFile.FullName, Detail.ImportFormat, GlobalSettings.InventoryLocations(0), True))
                Catch ex As Exception
                    Target = "Failures"
                    Warnings.Append(Customer.Name & ", " & OrderFile.Name & ": " & ex.Message & vbCrLf)
                End Try
                Dim TargetFolder As String = IO.Path.Combine(Folder.FullName, Target)
                IO.Directory.CreateDirectory(TargetFolder)
                OrderFile.MoveTo(IO.Path.Combine(TargetFolder, OrderFile.Name & "." & Date.Now.ToString("MMddyyyyHHmmss")))
            Next
        Next
        Return Warnings.ToString
    End Function

End Class
