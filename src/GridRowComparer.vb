''' <summary>
''' Orders DataGridView rows by a list of columns, each paired with a flag where True means
''' ascending. Compare casts both arguments to rows and calls compareResult at index 0.
''' compareResult compares one column and, on a tie, calls itself with the next index until a column
''' differs or the list ends. In ascending order, picture cells sort ahead of other values and empty
''' text ahead of filled text. Other values compare as text, or as numbers for the column headed
''' "RND".
''' </summary>
Public Class GridRowComparer
    Implements IComparer
    ''' <summary>
    ''' List order sets priority, so earlier columns decide first.
    ''' </summary>
    Private _columnList As List(Of KeyValuePair(Of DataGridViewColumn, Boolean))

    Public Sub New(ByVal columnList As List(Of KeyValuePair(Of DataGridViewColumn, Boolean)))
        Me._columnList = columnList
    End Sub

    ' Row Comparer

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare

        Dim DataGridViewRow1 As DataGridViewRow = DirectCast(x, DataGridViewRow)
        Dim DataGridViewRow2 As DataGridViewRow = DirectCast(y, DataGridViewRow)

        ' The list must hold at least one pair, since compareResult reads index 0 first.
        Return compareResult(DataGridViewRow1, DataGridViewRow2, 0)

    End Function

    Public Function compareResult(ByVal DataGridViewRow1 As DataGridViewRow, ByVal DataGridViewRow2 As DataGridViewRow, ByVal i As Integer) As Integer
        Dim compareResult_Renamed As Integer
        Dim dataGridViewColumn As DataGridViewColumn = _columnList(i).Key
        Dim sort_order As Integer = 0
        ' Every raw result is multiplied by sort_order, so descending turns a raw -1 into 1.
        If _columnList(i).Value Then
            sort_order = 1
        Else
            sort_order = -1
        End If

        Dim compareValue As Integer = 0

        Dim o1 As Object = DataGridViewRow1.Cells(dataGridViewColumn.Index).Value
        Dim o2 As Object = DataGridViewRow2.Cells(dataGridViewColumn.Index).Value
        Dim s1 As String
        Dim s2 As String

        ' A Bitmap against any other value gives -1 when ascending, so picture rows come first,
        ' and last when descending.
        If TypeOf o1 Is System.Drawing.Bitmap AndAlso Not (TypeOf o2 Is System.Drawing.Bitmap) Then
            compareResult_Renamed = -1 * sort_order
        ElseIf Not (TypeOf o1 Is System.Drawing.Bitmap) AndAlso TypeOf o2 Is System.Drawing.Bitmap Then
            compareResult_Renamed = 1 * sort_order
        ElseIf TypeOf o1 Is System.Drawing.Bitmap AndAlso TypeOf o2 Is System.Drawing.Bitmap Then
            ' Two pictures tie, so the next listed column decides.
            compareResult_Renamed = If(i <> _columnList.Count - 1, compareResult(DataGridViewRow1, DataGridViewRow2, i + 1), 0)
        Else
            s1 = Convert.ToString(DataGridViewRow1.Cells(dataGridViewColumn.Index).Value)
            s2 = Convert.ToString(DataGridViewRow2.Cells(dataGridViewColumn.Index).Value)

            ' Nothing and "" count alike; e.g. s1 "" and s2 "5" ascending returns -1, placing the
            ' empty cell first.
            If s1 Is Nothing OrElse s1 = String.Empty Then
                If s2 IsNot Nothing AndAlso s2 <> String.Empty Then
                    compareResult_Renamed = -1 * sort_order
                    Return compareResult_Renamed
                End If
            End If
            If s1 IsNot Nothing AndAlso s1 <> String.Empty Then
                If s2 Is Nothing OrElse s2 = String.Empty Then
                    compareResult_Renamed = 1 * sort_order
                    Return compareResult_Renamed
                End If
            End If
            If s1 Is Nothing OrElse s1 = String.Empty Then
                If s2 Is Nothing OrElse s2 = String.Empty Then
                    compareResult_Renamed = If(i <> _columnList.Count - 1, compareResult(DataGridViewRow1, DataGridViewRow2, i + 1), 0)
                    Return compareResult_Renamed
                End If
            End If

            If dataGridViewColumn.HeaderText = "RND" Then
                If Convert.ToDouble(s1) > Convert.ToDouble(s2) Then
                    compareValue = 1
                ElseIf Convert.ToDouble(s1) < Convert.ToDouble(s2) Then
                    compareValue = -1
                Else
                    compareValue = 0
                End If
            Else
                ' Plain text comparison, so "10" sorts before "9".
                compareValue = String.Compare(s1, s2)
            End If

            compareValue = compareValue * sort_order

            ' On the last column a 0 is returned, leaving the rows tied.
            If compareValue = 0 Then
                If i <> _columnList.Count - 1 Then
                    i = i + 1
                    compareValue = compareResult(DataGridViewRow1, DataGridViewRow2, i)
                End If
            End If
            compareResult_Renamed = compareValue
        End If

        Return compareResult_Renamed

    End Function

End Class
