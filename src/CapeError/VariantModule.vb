Namespace CapeError
''' <summary>
''' Turns one value into text, as propQualifToStrAlways writes each field of a PropQualif.
''' </summary>
Module VariantModule

    ' Nothing gives empty text. An array, such as compound ids, gives its elements, each turned the
    '  same way, joined by separator (";" when it is Nothing). Any other value gives CStr of it, in
    '  double quotes when quoted is True.
    Public Function variantToStrAlways(ByRef value As Object, ByRef separator As Object, ByVal quoted As Boolean) As String
        If value Is Nothing Then Return ""
        If IsArray(value) Then
            Dim parts As New List(Of String)
            For Each element As Object In value
                parts.Add(variantToStrAlways(element, separator, quoted))
            Next
            Return String.Join(If(separator Is Nothing, ";", CStr(separator)), parts)
        End If
        If quoted Then Return """" & CStr(value) & """"
        Return CStr(value)
    End Function

End Module
End Namespace
