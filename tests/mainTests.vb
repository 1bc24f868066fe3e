''' <summary>
''' Runs each job of the main form as a user would, in a fresh folder, with the Registry Editor's
''' stand-in from stubs/ on PATH and its registry file in that folder.
''' </summary>
Public Class mainTests
    Implements IDisposable
    ''' <summary>
    ''' The key that AddEntry's name "Öffnen hier" should create; the Add and Remove tests search
    ''' the imported registry text for it.
    ''' </summary>
    Const Shell = "HKEY_CLASSES_ROOT\Directory\Background\shell\Öffnen hier"
    ''' <summary>
    ''' Each test instance gets its own random temp folder, and the registry file inside it exists
    ''' only once the stub writes it.
    ''' </summary>
    Private ReadOnly Registry As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), "registry")
    Private ReadOnly Form As New main

    Public Sub New()
        ' The folder is made current so that Tweak.reg and the files the tests write land beside
        ' the registry file.
        Directory.CreateDirectory(Path.GetDirectoryName(Registry))
        Directory.SetCurrentDirectory(Path.GetDirectoryName(Registry))
        Environment.SetEnvironmentVariable("REGISTRY", Registry)
        ' The stubs folder is put first on PATH, so the Registry Editor that the form starts is
        ' found there, and it writes to the file named by REGISTRY.
        Environment.SetEnvironmentVariable("PATH", Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs")) & ":" & Environment.GetEnvironmentVariable("PATH"))
        ' Showing the form runs its Load before any test reads or clicks its controls.
        Form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The open forms are copied to a list first, because closing a form removes it from
        ' OpenForms while the loop runs; this also closes an About form left open.
        For Each Opened As Form In Application.OpenForms.Cast(Of Form).ToList
            Opened.Close()
        Next
    End Sub

    ' Types FileName into the file dialog that the button opens, and clicks Open.
    Private Sub AnswerDialog(ByVal Button As Button, ByVal FileName As String)
        ' The dialog is modal, so PerformClick blocks until it closes; the timer's tick runs
        ' inside the dialog's message loop and answers it after 500 ms.
        Dim Answer As New Timer With {.Interval = 500}
        AddHandler Answer.Tick, Sub()
                                    ' Stopping first makes the handler answer only once.
                                    Answer.Stop()
                                    ' The dialog is taken to be the last form opened.
                                    Dim Dialog = Application.OpenForms.Cast(Of Form).Last
                                    Controls(Dialog).OfType(Of ComboBox).First(Function(Box) Box.DropDownStyle = ComboBoxStyle.DropDown).Text = FileName
                                    Controls(Dialog).OfType(Of Button).First(Function(Open) Open.Text = "Open").PerformClick()
                                End Sub
        Answer.Start()
        Button.PerformClick()
    End Sub

    ''' <summary>
    ''' Returns every descendant of Parent, each child after its own descendants.
    ''' </summary>
    Private Function Controls(ByVal Parent As Control) As IEnumerable(Of Control)
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(Child) Controls(Child).Concat({Child}))
    End Function

    ' Process.Start returns before the Registry Editor is done.
    Private Function ReadRegistryWhenChanged(ByVal Before As String) As String
        ' Polls up to 50 times, 100 ms apart, so about five seconds; a missing file counts as
        ' unchanged.
        For Tries = 1 To 50
            If File.Exists(Registry) AndAlso File.ReadAllText(Registry) <> Before Then Return File.ReadAllText(Registry)
            Threading.Thread.Sleep(100)
        Next
        Throw New TimeoutException("the registry did not change")
    End Function

    Private Function AddEntry() As String
        Form.bxApp.Text = "C:\Tools\open.exe"
        Form.bxIcon.Text = "C:\Tools\open.ico"
        Form.bxAddname.Text = "Öffnen hier"
        Form.btadd.PerformClick()
        ' The registry starts absent, so any content at all counts as the change.
        Return ReadRegistryWhenChanged("")
    End Function

    <Fact>
    Public Sub Start_LoadsResourcesAndMakesPathBoxesReadOnly()
        Assert.NotNull(Form.PictureBox1.Image)
        Assert.NotNull(Form.Icon)
        Assert.True(Form.bxApp.ReadOnly)
        Assert.True(Form.bxIcon.ReadOnly)
    End Sub

    <Fact>
    Public Sub Browse_PutsTheChosenProgramIntoItsBox()
        File.WriteAllText("open.exe", "")
        AnswerDialog(Form.Button3, Path.GetFullPath("open.exe"))
        Assert.Equal(Path.GetFullPath("open.exe"), Form.bxApp.Text)
    End Sub

    <Fact>
    Public Sub Icon_PutsTheChosenIconIntoItsBox()
        File.WriteAllText("open.ico", "")
        AnswerDialog(Form.bticon, Path.GetFullPath("open.ico"))
        Assert.Equal(Path.GetFullPath("open.ico"), Form.bxIcon.Text)
    End Sub

    <Fact>
    Public Sub Add_WritesTweakRegAndImportsTheEntry()
        Dim Imported = AddEntry()
        Dim Written = File.ReadAllLines("Tweak.reg")
        Assert.Equal("Windows Registry Editor Version 5.00", Written(0))
        ' In the .reg file, the quotes and backslashes of the command are escaped.
        Assert.Contains("@=""\""C:\\Tools\\open.exe\""""", Written)
        Assert.Contains(Shell & vbTab & "Icon" & vbTab & "C:\Tools\open.ico", Imported)
        Assert.Contains(Shell & vbTab & "Position" & vbTab & "bottom", Imported)
        Assert.Contains(Shell & "\Command" & vbTab & "@" & vbTab & """C:\Tools\open.exe""", Imported)
    End Sub

    <Fact>
    Public Sub Remove_DeletesTheEntryAndItsCommand()
        Dim Added = AddEntry()
        Form.btRemove.PerformClick()
        ' Waiting for text different from Added makes the check run only after the removal rewrote
        ' the file.
        Assert.DoesNotContain(Shell, ReadRegistryWhenChanged(Added))
    End Sub

    <Fact>
    Public Sub AddAndRemove_WithAnEmptyName_DoNothing()
        ' The name box is still empty here.
        Form.btadd.PerformClick()
        Form.btRemove.PerformClick()
        Assert.False(File.Exists("Tweak.reg"))
        Assert.False(File.Exists(Registry))
    End Sub

    <Fact>
    Public Sub PictureClick_OpensAbout()
        ' PictureBox has no PerformClick, so its protected OnClick is invoked by reflection to
        ' raise Click.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.PictureBox1, {EventArgs.Empty})
        Assert.Contains(Application.OpenForms.Cast(Of Form), Function(Opened) Opened.Text = "About" AndAlso Opened.Visible)
    End Sub
End Class
