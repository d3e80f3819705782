Module MD_SMS
    Private Function MDL_I_Slpit(ByVal xMatn As String) As String()
        Const slpt_Key As String = vbCrLf & Chr(8) & vbCrLf
        MDL_I_Slpit = Split(xMatn, slpt_Key)
    End Function

    ''' <summary>
    ''' Uses the same separator as MDL_I_Slpit, so joined text splits back apart.
    ''' </summary>
    Private Function MDL_I_Join(ByVal xArry() As Object) As String
        Const slpt_Key As String = vbCrLf & Chr(8) & vbCrLf
        MDL_I_Join = Join(xArry, slpt_Key)
    End Function

End Module
