''' <summary>
''' Deletes every whitespace character from a string using a regular expression.
''' </summary>
Module Interpreter

    Private Function RemoveWhitespace(ByVal MyText As String)
        Dim Pat As New System.Text.RegularExpressions.Regex("\s")
        ' For example, "a b\tc" becomes "abc".
        Return Pat.Replace(MyText, String.Empty)
    End Function
End Module
