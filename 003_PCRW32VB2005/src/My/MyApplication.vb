Namespace My
    ''' <summary>
    ''' The program's start: the form kept in the PCRW32_VB2005 library is the main form.
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = New PCRW32_VB2005.Form1()
        End Sub
    End Class
End Namespace
