Namespace Util

    Public Class DataTableHelper

        Public Sub New()
            MyBase.new()
        End Sub

        ''' <summary>
        ''' Two DBNull values count as equal, and DBNull against a value as unequal; other pairs use
        ''' Object.Equals.
        ''' </summary>
        Private Shared Function ColumnEqual(ByVal A As Object, ByVal B As Object) As Boolean
            ' Compares two values to see if they are equal.  Also compares DBNULL.
            If A Is DBNull.Value And B Is DBNull.Value Then ' Both are DBNull.Value.
                Return True
            End If
            If A Is DBNull.Value Or B Is DBNull.Value Then ' Only one is DBNull.Value.
                Return False
            End If
            Return A.Equals(B) 'value type standard comparison
        End Function

        ''' <summary>
        ''' Returns a table with one column typed like the source column, holding each distinct
        ''' FieldName value once, in ascending order.
        ''' </summary>
        Public Shared Function SelectDistinct(ByVal TableName As String, ByVal SourceTable As DataTable, ByVal FieldName As String) As DataTable
            Dim dt As New DataTable(TableName)
            dt.Columns.Add(FieldName, SourceTable.Columns(FieldName).DataType)

            Dim LastValue As Object = Nothing
            ' Sorting groups equal values, so each row only needs comparing with the previous one;
            ' 3, 1, 3 sorts to 1, 3, 3 and yields 1 and 3.
            For Each dr As DataRow In SourceTable.Select("", FieldName)
                ' LastValue is Nothing only before the first row; DBNull counts as a value and is
                ' kept once.
                If LastValue Is Nothing OrElse Not (ColumnEqual(LastValue, dr(FieldName))) Then
                    LastValue = dr(FieldName)
                    dt.Rows.Add(New Object() {LastValue})
                End If
            Next
            Return dt
        End Function


    End Class

End Namespace
