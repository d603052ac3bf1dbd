''' <summary>
''' Runs pjmaker.Form1 end to end on a scratch folder under the temp path. MakeForm builds a source
''' tree, an old-style project with a .cproject and a linker file, then types their paths into the
''' form. Each test presses buttons through Ui.Answer and reads back the messages, the files and the
''' project XML. Files and Includes turn the results into comparable arrays, and Dispose removes the
''' scratch folder after each test.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' The compiler include-list option is written into the .cproject by MakeForm and read back by
    ''' Includes under this same id.
    ''' </summary>
    Const IncludeId As String = "com.freescale.ppc.toolchain.compiler.base.input.include"

    ''' <summary>
    ''' A random name gives each test-class instance its own tree; Dispose deletes it.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    ''' <summary>
    ''' Makes a source tree, a project folder with an old layout and a .cproject, and a linker file,
    ''' and returns a shown Form1 with their paths typed into its boxes.
    ''' </summary>
    Private Function MakeForm(Optional withCproject As Boolean = True) As pjmaker.Form1
        ' The source tree mixes .c and .h files with an .lcf, build.bat and a makefile, and
        ' OkConvertsProject expects only the .c and .h files to reach prj/Sources. The prj folders
        ' are the old layout that the conversion must remove or replace.
        For Each file In {"src/main.c", "src/a/a.c", "src/a/b/b.h", "src/a/old.lcf", "src/build.bat", "src/a/makefile",
                          "prj/Project_Headers/h.h", "prj/Project_Settings/Startup_Code/s.c",
                          "prj/Project_Settings/Linker_Files/old.lcf", "prj/Sources/stale.c", "app.lcf"}
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(root, file)))
            IO.File.WriteAllText(Path.Combine(root, file), file)
        Next
        ' After OK, stale.c is absent from Sources, so this checks that clearing the folder also
        ' works on a read-only file.
        IO.File.SetAttributes(Path.Combine(root, "prj/Sources/stale.c"), FileAttributes.ReadOnly)
        If withCproject Then
            ' After OK, lcf_file must point at the installed linker file, lfile must be gone,
            ' entrypoint must become __start, the include list must be replaced, and the unrelated
            ' option must keep its value.
            Dim options = "<option superClass='com.freescale.ppc.toolchain.linker.base.input.lcf_file' value='old.lcf'/>" &
                "<option superClass='com.freescale.ppc.toolchain.linker.base.input.lfile' value='x'/>" &
                "<option superClass='com.freescale.ppc.toolchain.linker.base.input.entrypoint' value='main'/>" &
                "<option superClass='" & IncludeId & "'><listOptionValue builtIn='false' value='""${ProjDirPath}/Project_Headers""'/></option>" &
                "<option superClass='other' value='kept'/>"
            IO.File.WriteAllText(Path.Combine(root, "prj/.cproject"), "<cproject><storageModule><cconfiguration><storageModule><configuration>" &
                "<folderInfo><toolChain><tool>" & options & "</tool></toolChain></folderInfo></configuration></storageModule></cconfiguration></storageModule></cproject>")
        End If
        Dim form As New pjmaker.Form1
        form.Show()
        form.srcBox.Text = Path.Combine(root, "src")
        form.desBox.Text = Path.Combine(root, "prj")
        form.linkerBox.Text = Path.Combine(root, "app.lcf")
        Return form
    End Function

    ''' <summary>
    ''' Paths are made relative to folder and sorted so arrays compare regardless of enumeration
    ''' order; a file at folder/a/a.c gives "/a/a.c", and a missing folder gives an empty array.
    ''' </summary>
    Private Function Files(folder As String) As String()
        If Not Directory.Exists(folder) Then Return {}
        Return Directory.GetFiles(folder, "*", SearchOption.AllDirectories).Select(Function(file) file.Substring(folder.Length)).OrderBy(Function(file) file).ToArray()
    End Function

    Private Function Value(project As XmlDocument, superClass As String) As String
        ' The null-conditional yields Nothing when the option is absent, which is what the lfile
        ' assertion checks.
        Return project.SelectSingleNode("//option[@superClass='com.freescale.ppc.toolchain." & superClass & "']/@value")?.Value
    End Function

    Private Function Includes() As String()
        Dim project As New XmlDocument
        ' The project is reloaded from disk on each call so it reflects the latest OK.
        project.Load(Path.Combine(root, "prj/.cproject"))
        Return project.SelectNodes("//option[@superClass='" & IncludeId & "']/listOptionValue/@value").Cast(Of XmlNode).Select(Function(node) node.Value).ToArray()
    End Function

    <Fact>
    Public Sub OkConvertsProject()
        Using form = MakeForm()
            ' With no answerForm, each message box is closed and its text collected.
            Dim shown = Ui.Answer(form, AddressOf form.btnOk.PerformClick)

            Assert.EndsWith("Completed!", Assert.Single(shown))
            Assert.Equal({"/a/a.c", "/a/b/b.h", "/main.c"}, Files(Path.Combine(root, "prj/Sources")))
            Assert.False(Directory.Exists(Path.Combine(root, "prj/Project_Headers")))
            Assert.False(Directory.Exists(Path.Combine(root, "prj/Project_Settings/Startup_Code")))
            Assert.Equal({"/app.lcf"}, Files(Path.Combine(root, "prj/Project_Settings/Linker_Files")))
            Dim project As New XmlDocument
            project.Load(Path.Combine(root, "prj/.cproject"))
            Assert.Equal("__start", Value(project, "linker.base.input.entrypoint"))
            Assert.Null(Value(project, "linker.base.input.lfile"))
            Assert.Equal("${ProjDirPath}/Project_Settings/Linker_Files/app.lcf", Value(project, "linker.base.input.lcf_file"))
            Assert.Equal("kept", project.SelectSingleNode("//option[@superClass='other']/@value").Value)
            Dim entries = Includes()
            ' The Sources root comes first with a trailing slash; the subfolder entries have no
            ' fixed order, so they are sorted before comparing.
            Assert.Equal("""${ProjDirPath}/Sources/""", entries(0))
            Assert.Equal({"""${ProjDirPath}/Sources/a""", """${ProjDirPath}/Sources/a/b"""}, entries.Skip(1).OrderBy(Function(entry) entry))
        End Using
    End Sub

    <Fact>
    Public Sub SecondOkWithInstalledLinkerFileAddsNoIncludeTwice()
        Using form = MakeForm()
            Ui.Answer(form, AddressOf form.btnOk.PerformClick)
            Dim first = Includes()
            ' The linker path now points at the file the first OK installed. The include list must
            ' not grow, and the file must keep its text rather than being emptied by copying onto
            ' itself.
            form.linkerBox.Text = Path.Combine(root, "prj/Project_Settings/Linker_Files/app.lcf")
            Ui.Answer(form, AddressOf form.btnOk.PerformClick)
            Assert.Equal(first, Includes())
            Assert.Equal("app.lcf", IO.File.ReadAllText(form.linkerBox.Text))
        End Using
    End Sub

    <Fact>
    Public Sub MissingPathShowsItsErrorThenSummaryAndChangesNothing()
        ' Each pass breaks one path; the label picks the box to break and builds the expected
        ' message.
        For Each missing In {"Source: ", "Destination: ", "LCF file: "}
            Using form = MakeForm()
                Dim before = Files(root)
                Dim project = IO.File.ReadAllText(Path.Combine(root, "prj/.cproject"))
                Dim box = If(missing = "Source: ", form.srcBox, If(missing = "Destination: ", form.desBox, form.linkerBox))
                box.Text &= "-missing"

                Dim shown = Ui.Answer(form, AddressOf form.btnOk.PerformClick)

                ' The specific error comes first, then the summary, and neither the files nor the
                ' .cproject may change.
                Assert.Equal(2, shown.Count)
                Assert.Equal(missing & box.Text & " does not exist!", shown(0))
                Assert.StartsWith("You have to specify all of three source paths", shown(1))
                Assert.Equal(before, Files(root))
                Assert.Equal(project, IO.File.ReadAllText(Path.Combine(root, "prj/.cproject")))
            End Using
            ' Deleting root lets the next MakeForm start fresh; Dispose only deletes it if it
            ' still exists.
            Directory.Delete(root, True)
        Next
    End Sub

    <Fact>
    Public Sub ProjectWithoutCprojectShowsErrorAndChangesNothing()
        Using form = MakeForm(withCproject:=False)
            Dim before = Files(root)
            Dim shown = Ui.Answer(form, AddressOf form.btnOk.PerformClick)

            ' The missing project file is reported before anything on disk changes.
            Assert.StartsWith("No valid project file", Assert.Single(shown))
            Assert.Equal(before, Files(root))
        End Using
    End Sub

    <Fact>
    Public Sub ConfigureButtonsFillBoxesAndPaths()
        Using form As New pjmaker.Form1
            form.Show()
            Dim src = Path.Combine(root, "src")
            Dim lcf = Path.Combine(root, "app.lcf")
            Directory.CreateDirectory(src)
            IO.File.WriteAllText(lcf, "")

            ' The folder browser returns its preset SelectedPath when OK is pressed.
            form.FolderBrowserDialog1.SelectedPath = src
            Ui.Answer(form, AddressOf form.btnSource.PerformClick, Sub(dialog) Ui.Press(dialog, "OK"))
            form.FolderBrowserDialog2.SelectedPath = root
            Ui.Answer(form, AddressOf form.btnDes.PerformClick, Sub(dialog) Ui.Press(dialog, "OK"))
            Ui.Answer(form, AddressOf form.btnLink.PerformClick, Ui.AcceptFile(lcf))

            ' Each browse button fills both the visible box and the matching path field.
            Assert.Equal({src, src}, {form.srcBox.Text, form.srcPath})
            Assert.Equal({root, root}, {form.desBox.Text, form.desPath})
            Assert.Equal("Linker Command Files (*.lcf)|*.lcf", form.OpenFileDialog1.Filter)
            Assert.Equal({lcf, lcf}, {form.linkerBox.Text, form.lnkPath})
        End Using
    End Sub

    <Fact>
    Public Sub CancelClosesMainWindow()
        Using form As New pjmaker.Form1
            form.Show()
            form.btnCancel.PerformClick()
            Assert.True(form.IsDisposed)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The whole scratch tree is removed once each test finishes, including the read-only file.
        If Directory.Exists(root) Then Directory.Delete(root, True)
    End Sub

End Class
