Public Class FormAbout

    Private Sub FormAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        'Change description to display the assembly version.
        Dim newText As String
        With Me.ListBoxDescription
            ' Remove then Insert at index 0 replaces the first item; an empty list throws here.
            .Items.Remove(.Items(0))
            newText = "Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
            .Items.Insert(0, newText)
        End With

        'Change copyright statement to use symbol.
        With Me.ListBoxCopyright
            newText = .Items(0).ToString
            .Items.Remove(.Items(0))
            newText = newText.Replace("Copyright", "Copyright " & Chr(169))
            .Items.Insert(0, newText)
        End With
    End Sub

End Class
