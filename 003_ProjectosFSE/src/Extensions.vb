''' <summary>
''' Adds a ToTuple extension that copies each dictionary key and value into a new list of tuples, in
''' the dictionary's enumeration order.
''' </summary>
Public Module Extensions
<System.Runtime.CompilerServices.Extension()> Public Function ToTuple(Of TKey, TValue)(ByVal dict As Dictionary(Of TKey, TValue)) As List(Of Tuple(Of TKey, TValue))
        Dim list As New List(Of Tuple(Of TKey, TValue))()
        For Each elem As KeyValuePair(Of TKey, TValue) In dict
            list.Add(Tuple.Create(Of TKey, TValue)(elem.Key, elem.Value))
        Next
        Return list
    End Function


End Module
