' Stand-in for AsDataView of System.Data.DataSetExtensions, whose Mono build throws
' PlatformNotSupportedException for it: a DataView over the table does the same work here.
Imports System.Runtime.CompilerServices

Namespace System.Data

    Public Module DataTableExtensions
        <Extension>
        Public Function AsDataView(ByVal table As DataTable) As DataView
            Return New DataView(table)
        End Function
    End Module
End Namespace
