' Guesses the import role of each DataTable column (date, interest, amount, posting type, text)
' from its cell values and keeps the result as a map from role to column name. Each role goes to
' at most one column, the first that qualifies when columns are scanned left to right and rows top
' to bottom.
Namespace FA367.DocServer
Public Class importConfiguration
    Private _dt As DataTable
    Private _ColumnDefinitions As New Dictionary(Of importColumnEnum, String)

    Public ReadOnly Property ColumnDefinitions As Dictionary(Of importColumnEnum, String)
        Get
            Return _ColumnDefinitions
        End Get
    End Property

    ''' <summary>
    ''' Versucht die Bedeutung der Spalten anhand der Werte zu erkennen.
    ''' </summary>
    ''' <param name="dt"></param>
    ''' <returns></returns>
    Public Shared Function TryAutoDiscoverColumns(dt As DataTable) As importConfiguration
        Dim config As New importConfiguration

        For Each col As DataColumn In dt.Columns
            For Each row As DataRow In dt.Rows
                Dim colName As String = col.ColumnName
                Dim value As String = row(colName).ToString

                ' Once a row of this column has claimed a role, its remaining rows are skipped;
                ' only a posting type column may still become the text column.
                If IsDate(value) AndAlso Not config._ColumnDefinitions.ContainsKey(importColumnEnum.DateColumn) Then
                    config._ColumnDefinitions.Add(importColumnEnum.DateColumn, colName)
                    Exit For
                End If

                If value.Contains("%") AndAlso Not config._ColumnDefinitions.ContainsKey(importColumnEnum.InterestColumn) Then
                    config._ColumnDefinitions.Add(importColumnEnum.InterestColumn, colName)
                    Exit For
                ElseIf IsNumeric(value) AndAlso Not config._ColumnDefinitions.ContainsKey(importColumnEnum.AmountColumn) Then
                    config._ColumnDefinitions.Add(importColumnEnum.AmountColumn, colName)
                    Exit For
                ElseIf Not config._ColumnDefinitions.ContainsKey(importColumnEnum.PostingTypeColumn) AndAlso PostingTypeDetector.PostingBaseAndType(value).PostingType <> 0 Then
                    config._ColumnDefinitions.Add(importColumnEnum.PostingTypeColumn, colName)
                ElseIf Not config._ColumnDefinitions.ContainsKey(importColumnEnum.TextColumn) Then
                    config._ColumnDefinitions.Add(importColumnEnum.TextColumn, colName)
                    Exit For
                End If
            Next

            ' With all five roles filled, the remaining columns are not examined.
            If config._ColumnDefinitions.Keys.Count >= 5 Then
                Exit For
            End If
        Next

        Return config
    End Function

    Public Enum importColumnEnum
        DateColumn
        PostingTypeColumn
        TextColumn
        InterestColumn
        AmountColumn
    End Enum
End Class
End Namespace
