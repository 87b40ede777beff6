' Stand-in for the outside spreadsheet automation types (namespace Microsoft.Office.Interop.Excel),
' which cannot be had here. A plain stand-in: the program only declares fields of these types and
' never creates or calls them, so they are empty interfaces.

Namespace Microsoft.Office.Interop.Excel

    Public Interface Application
    End Interface

    Public Interface Workbook
    End Interface

    Public Interface Worksheet
    End Interface

    Public Interface Range
    End Interface

End Namespace
