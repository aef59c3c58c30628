Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' Opens FormMain as the program does, so that its Load runs.
''' </summary>
Module TestForms

    Friend ReadOnly IniFile As String = Path.Combine(Path.GetDirectoryName(GetType(FormMain).Assembly.Location), "CommPort.ini")

    Friend Function Opened() As FormMain
        Dim form As New FormMain
        form.Show()
        Application.DoEvents()
        Return form
    End Function

End Module
