Module MD_SMS
    Private Function MDL_I_Split(ByVal xMatn As String) As String()
        Const split_Key As String = vbCrLf & Chr(8) & vbCrLf
        MDL_I_Split = Split(xMatn, split_Key)
    End Function

    ''' <summary>
    ''' Uses the same separator as MDL_I_Split, so joined text splits back apart.
    ''' </summary>
    Private Function MDL_I_Join(ByVal xArry() As Object) As String
        Const split_Key As String = vbCrLf & Chr(8) & vbCrLf
        MDL_I_Join = Join(xArry, split_Key)
    End Function

End Module
