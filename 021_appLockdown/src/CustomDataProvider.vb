''' <summary>
''' Base class for custom data providers used to extract data passed to Active Reports
''' </summary>
''' <remarks>
''' It is necessary to use custom data providers so that data manipulations desired by the
''' application can be performed between a dataset showing in a report's parameters and
''' the data passed to data elements in a report during the Fetch data event for the report.
''' </remarks>
Public MustInherit Class CustomDataProvider
    Implements IDataProvider

    ''' <summary>Property that will be utilized to set the filters to be passed to the custom data provider.</summary>
    Public Filter As CustomDataFilter

    ''' <summary>Defines the error action.</summary>
    Public ErrorAction As ErrorHandlingEnum
End Class
