Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The start, the settings kept in CommPort.ini beside the program, and the About box.
''' </summary>
Public Class FormMainTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test starts without CommPort.ini beside
    ''' the program, and the form's Load meets the first-start case.
    ''' </summary>
    Public Sub New()
        File.Delete(IniFile)
    End Sub

    ''' <summary>
    ''' Removes the file that closing a form writes, so no test's settings carry into the next.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(IniFile)
    End Sub

    <Fact>
    Public Sub Start_WithoutIniFile_ShowsTheDefaultsStopped()
        Dim form As FormMain = Opened()
        Assert.True(form.ToolStripButtonStart.Enabled)
        Assert.False(form.ToolStripButtonStop.Enabled)
        ' Item 0 of the status strip holds the run state, and the combo boxes show their defaults
        ' when no file is read.
        Assert.Equal("Stopped", form.StatusStrip.Items(0).Text)
        Assert.Equal("None", form.ComboBoxCommParity.Text)
        Assert.Equal("1", form.ComboBoxCommStopBits.Text)
        Assert.Equal("Ascii", form.ComboBoxInputFormat.Text)
        Assert.Equal("<LF>", form.ComboBoxInputEol.Text)
        Assert.Equal("<CR>", form.ComboBoxOutputEnter.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub Settings_WrittenOnClose_AreReadBackAtTheNextStart()
        Dim form As FormMain = Opened()
        form.ComboBoxCommPort.Text = "/dev/ttyTest"
        form.ComboBoxCommRate.Text = "19200"
        form.ComboBoxCommParity.SelectedIndex = 2
        form.ComboBoxCommDtr.SelectedIndex = 1
        form.ComboBoxInputEol.SelectedIndex = 2
        form.ComboBoxOutputEnter.SelectedIndex = 1
        ' Close writes the changed settings as Key=Value lines, as the Rate check shows.
        form.Close()
        Assert.Contains("Rate=19200", File.ReadAllLines(IniFile))

        ' A second form reads the file back: parity index 2 returns as Even, Dtr index 1 as True
        ' and input end-of-line index 2 as <CR>.
        form = Opened()
        Assert.Equal("/dev/ttyTest", form.ComboBoxCommPort.Text)
        Assert.Equal("19200", form.ComboBoxCommRate.Text)
        Assert.Equal("Even", form.ComboBoxCommParity.Text)
        Assert.Equal("True", form.ComboBoxCommDtr.Text)
        Assert.Equal("<CR>", form.ComboBoxInputEol.Text)
        Assert.Equal(1, form.ComboBoxOutputEnter.SelectedIndex)
        form.Close()
    End Sub

    <Fact>
    Public Sub About_ShowsTheAssemblyVersionAndTheCopyrightSign()
        Dim form As FormMain = Opened()
        form.ToolStripButtonAbout.PerformClick()
        ' The About box is found among the open forms, and Single fails if none or more than one
        ' is open.
        Dim about As FormAbout = Application.OpenForms.OfType(Of FormAbout).Single()
        Assert.Equal("Version 1.1", about.ListBoxDescription.Items(0))
        Assert.Equal(5, about.ListBoxDescription.Items.Count)
        Assert.Equal("Copyright " & ChrW(169) & " 2009", about.ListBoxCopyright.Items(0))
        about.Close()
        form.Close()
    End Sub

End Class
