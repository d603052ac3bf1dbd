' A form that collects three paths (a source folder, an existing project folder and a linker
' command file) and rebuilds the project folder from them. The three public path fields are kept
' in step with their text boxes by the browse handlers and the TextChanged handlers, so
' btnOk_Click reads whichever value was set last. On OK, the paths are checked, and Sources is
' replaced by a copy of the source tree without .lcf, .bat or makefile files. Three settings
' folders are then removed, the chosen linker file is written into a fresh Linker_Files folder,
' and the option elements of the .cproject XML are rewritten and saved. ProcessTree clears
' read-only flags so the recursive delete of Sources can go ahead.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Xml.XPath
Imports Microsoft.VisualBasic.FileIO


Public Class Form1
    ''' <summary>
    ''' Paths for the source folder, the project folder and the linker file; each is refreshed
    ''' whenever its text box changes, so typed and browsed values are handled alike.
    ''' </summary>
    Public srcPath As String
    Public desPath As String
    Public lnkPath As String

    ''' <summary>
    ''' Walks the tree depth-first and clears only the ReadOnly bit on every file in Dir and in all
    ''' its subdirectories; directory attributes are left as they are.
    ''' </summary>
    Private Sub ProcessTree(ByVal Dir As String)

        ' Get a list of files and directories in the passed directory.
        Dim diTop As New DirectoryInfo(Dir)
        Dim diFiles() As FileInfo = diTop.GetFiles("*.*")
        Dim diDirs() As DirectoryInfo = diTop.GetDirectories("*.*")

        ' Remove the readonly attribute of all files.
        Dim fi As FileInfo
        For Each fi In diFiles
            ' The And Not mask keeps the other flags, e.g. ReadOnly|Archive (1|32 = 33) becomes
            ' Archive (32).
            If (fi.Attributes And FileAttributes.ReadOnly) <> 0 Then
                fi.Attributes = fi.Attributes And Not FileAttributes.ReadOnly
            End If

        Next fi

        ' Call ProcessTree for each subdirectory.
        Dim di As DirectoryInfo
        For Each di In diDirs
            ProcessTree(di.FullName)
        Next di
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub FolderBrowserDialog1_HelpRequest(sender As Object, e As EventArgs) Handles FolderBrowserDialog1.HelpRequest

    End Sub

    Private Sub FolderBrowserDialog2_HelpRequest(sender As Object, e As EventArgs) Handles FolderBrowserDialog2.HelpRequest

    End Sub

    ''' <summary>
    ''' Setting srcBox.Text also raises srcBox_TextChanged, which stores the same value, so the next
    ''' assignment only repeats it.
    ''' </summary>
    Private Sub btnSource_Click(sender As Object, e As EventArgs) Handles btnSource.Click
        FolderBrowserDialog1.ShowDialog()
        srcBox.Text = FolderBrowserDialog1.SelectedPath
        srcPath = srcBox.Text
    End Sub

    Private Sub btnDes_Click(sender As Object, e As EventArgs) Handles btnDes.Click
        FolderBrowserDialog2.ShowDialog()
        desBox.Text = FolderBrowserDialog2.SelectedPath
        desPath = desBox.Text
    End Sub

    ''' <summary>
    ''' The chosen path is stored by OpenFileDialog1_FileOk, not here, so the ShowDialog result is
    ''' not needed.
    ''' </summary>
    Private Sub btnLink_Click(sender As Object, e As EventArgs) Handles btnLink.Click
        OpenFileDialog1.Filter = "Linker Command Files (*.lcf)|*.lcf"
        OpenFileDialog1.ShowDialog()

    End Sub

    ''' <summary>
    ''' FileOk fires when the user confirms a file; the stream is opened only to check that the file
    ''' can be read and is closed at once.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Dim myStream As Stream

        myStream = OpenFileDialog1.OpenFile()

        If myStream Is Nothing Then
            MsgBox("You did not select a file!")
        Else
            linkerBox.Text = OpenFileDialog1.FileName
            lnkPath = linkerBox.Text
            myStream.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Order matters: validate all paths, read the linker file, replace Sources, clear the settings
    ''' folders, write the linker file, then edit and save .cproject.
    ''' </summary>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Dim bd As Boolean = True

        Dim cProject As String
        Dim messg As String


        ' These are compared with the superClass attribute of each option element, not used as
        ' XPath expressions.
        Dim XPath_LinkFile As String = "com.freescale.ppc.toolchain.linker.base.input.lcf_file"
        Dim XPath_LinkInput As String = "com.freescale.ppc.toolchain.linker.base.input.lfile"
        Dim XPath_EntryPoint As String = "com.freescale.ppc.toolchain.linker.base.input.entrypoint"
        Dim XPath_Include As String = "com.freescale.ppc.toolchain.compiler.base.input.include"

        ' Written into the entry point option of the project.
        Dim startUpFun As String = "__start"

        ' The copies and deletes below run only once this file is found, so a folder without
        ' .cproject is left unchanged.
        cProject = desPath + "\.cproject"
        ' Selects only option elements at exactly this nesting under each configuration's tool
        ' chain.
        Dim XPath_Option As String = "/cproject/storageModule/cconfiguration/storageModule/configuration/folderInfo/toolChain/tool/option"

        Dim desSourcesPath As String
        ' Paths stored in .cproject use the ${ProjDirPath} macro with forward slashes, while the
        ' on-disk paths built below use backslashes.
        Dim linkerFilesFol As String = "${ProjDirPath}/Project_Settings/Linker_Files/"
        Dim subHeaderFol, appHeaderFol As String
        Dim fol2rmpath As String = "Project_Settings\Startup_Code"
        appHeaderFol = "${ProjDirPath}/Sources/"

        desSourcesPath = desPath + "\Sources"

        Dim desHeadersPath As String = desPath + "\Project_Headers"

        Dim fol2rm_Abs As String = desPath + "\" + fol2rmpath

        ' Ends in a backslash so the file name can be appended directly when the linker file is
        ' written.
        Dim lnkAbsPStr As String = desPath + "\Project_Settings\Linker_Files\"


        Dim MsgTtl As String = "CodeWarrior Project Maker 0.1"

        Dim checkSt As Boolean

        Dim lnkFnStr As String

        checkSt = False

        ' Only the file name is kept; it names both the written copy and the path stored in the
        ' project.
        lnkFnStr = Path.GetFileName(lnkPath)

        ' bd is always True, so "checkSt And bd" is just checkSt; every check runs even after an
        ' earlier one fails, so the user sees each bad path before the summary message.
        If (My.Computer.FileSystem.DirectoryExists(srcPath) = False) Then
            checkSt = False
            messg = "Source: " & srcPath & " does not exist!"
            MessageBox.Show(messg, MsgTtl, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            checkSt = True
        End If

        If (My.Computer.FileSystem.DirectoryExists(desPath) = False) Then
            checkSt = False
            messg = "Destination: " & desPath & " does not exist!"
            MessageBox.Show(messg, MsgTtl, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            checkSt = checkSt And bd
        End If

        If (My.Computer.FileSystem.FileExists(lnkPath) = False) Then
            checkSt = False
            messg = "LCF file: " & lnkPath & " does not exist!"
            MessageBox.Show(messg, MsgTtl, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            checkSt = checkSt And bd
        End If


        If (checkSt = False) Then
            MessageBox.Show("You have to specify all of three source paths correctly for processing!", MsgTtl, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If (My.Computer.FileSystem.FileExists(cProject) = False) Then
            MessageBox.Show("No valid project file in specified CodeWarrior 10.x project folder!", MsgTtl, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The linker file is read before any folder is deleted, as it may lie in one of them.
        Dim lnkBytes As Byte() = My.Computer.FileSystem.ReadAllBytes(lnkPath)

        'Delete Sources folder if exists, otherwise deleting a copy of SDK source question may be issued in future.
        If (My.Computer.FileSystem.DirectoryExists(desSourcesPath) = True) Then

            ' Read-only files are cleared first so the recursive delete does not stop on them.
            ProcessTree(desSourcesPath)
            My.Computer.FileSystem.DeleteDirectory(desSourcesPath, DeleteDirectoryOption.DeleteAllContents)

        End If

        ' CopyDirectory with overwrite True puts the contents of srcPath, not the folder itself,
        ' directly under Sources.
        My.Computer.FileSystem.CreateDirectory(desSourcesPath)

        My.Computer.FileSystem.CopyDirectory(srcPath, desSourcesPath, True)


        '========================= delete files which cannot be used by codewarrior
        ' there may be only one lcf file but issue for loop to avoid de-referencing 
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(
            desSourcesPath, _
            Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, "*.lcf")

            ' The chosen linker file is untouched, since its bytes are already in memory and it is
            ' written outside Sources.
            My.Computer.FileSystem.DeleteFile(foundFile)
        Next


        For Each foundFile As String In My.Computer.FileSystem.GetFiles(
            desSourcesPath, _
            Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, "*.bat")
            My.Computer.FileSystem.DeleteFile(foundFile)
        Next


        ' Matches files named exactly makefile, in any subfolder.
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(
            desSourcesPath, _
            Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, "makefile")
            My.Computer.FileSystem.DeleteFile(foundFile)
        Next

        ' remove unnecessary folders

        If (My.Computer.FileSystem.DirectoryExists(desHeadersPath) = True) Then
            My.Computer.FileSystem.DeleteDirectory(desHeadersPath, DeleteDirectoryOption.DeleteAllContents)
        End If

        If (My.Computer.FileSystem.DirectoryExists(fol2rm_Abs) = True) Then
            My.Computer.FileSystem.DeleteDirectory(fol2rm_Abs, DeleteDirectoryOption.DeleteAllContents)
        End If

        If (My.Computer.FileSystem.DirectoryExists(lnkAbsPStr) = True) Then
            My.Computer.FileSystem.DeleteDirectory(lnkAbsPStr, DeleteDirectoryOption.DeleteAllContents)

        End If

        ' The folder is recreated empty, so the chosen file is the only linker file it holds.
        My.Computer.FileSystem.CreateDirectory(lnkAbsPStr)

        ' Append is False, so the file is written fresh; the folder was just recreated.
        My.Computer.FileSystem.WriteAllBytes(lnkAbsPStr + lnkFnStr, lnkBytes, False)

        If (My.Computer.FileSystem.FileExists(cProject) = True) Then
            Dim xd As New XmlDocument
            xd.Load(cProject)


            Dim xnList As XmlNodeList = xd.SelectNodes(XPath_Option)

            For Each currNode As XmlNode In xnList

                Dim superClsAtt As String

                ' Each branch below tests this value against one of the four option ids; an option
                ' that matches none is left alone.
                superClsAtt = currNode.Attributes("superClass").Value


                If superClsAtt = XPath_EntryPoint Then
                    currNode.Attributes("value").Value = startUpFun
                End If

                If superClsAtt = XPath_LinkInput Then

                    ' The option matched by XPath_LinkInput is removed from the project entirely.
                    currNode.ParentNode.RemoveChild(currNode)
                End If

                If superClsAtt = XPath_LinkFile Then
                    ' E.g. lnkFnStr "app.lcf" gives
                    ' "${ProjDirPath}/Project_Settings/Linker_Files/app.lcf".
                    currNode.Attributes("value").Value = linkerFilesFol + lnkFnStr
                End If

                ' The first include entry is set to the quoted Sources path; subfolder entries are
                ' added only when that was the sole entry, so if the list already held more, only
                ' the first is rewritten and the rest are kept.
                If (superClsAtt = XPath_Include) Then

                    Dim tmpStrBd As New StringBuilder

                    tmpStrBd.Append("""")
                    tmpStrBd.Append(appHeaderFol)
                    tmpStrBd.Append("""")

                    currNode.FirstChild.Attributes("value").Value = tmpStrBd.ToString

                    Dim crElm As XmlElement


                    If (currNode.ChildNodes.Count = 1) Then
                        ' SearchAllSubDirectories returns every nested folder, so each depth of
                        ' Sources gets its own include entry.
                        For Each foundDir As String In My.Computer.FileSystem.GetDirectories(
            desSourcesPath, _
            Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, "*.*")
                            ' The path below Sources is kept, with forward slashes. For example,
                            ' Sources\a\b yields "${ProjDirPath}/Sources/a/b".
                            subHeaderFol = appHeaderFol + foundDir.Substring(Path.GetFullPath(desSourcesPath).Length + 1).Replace("\", "/")
                            ' Each new entry copies the shape of the first: builtIn false and a
                            ' value wrapped in double quotes.
                            crElm = xd.CreateElement("listOptionValue")
                            crElm.SetAttribute("builtIn", "false")

                            tmpStrBd.Clear()
                            tmpStrBd.Append("""")
                            tmpStrBd.Append(subHeaderFol)
                            tmpStrBd.Append("""")

                            crElm.SetAttribute("value", tmpStrBd.ToString)
                            currNode.AppendChild(crElm)
                        Next


                    End If
                End If

            Next

            ' The edited document overwrites the original .cproject in place.
            xd.Save(cProject)

            MessageBox.Show("CodeWarrior Project Maker Completed!", MsgTtl)
        Else
            MessageBox.Show("No valid project file in specified CodeWarrior 10.x project folder!", MsgTtl, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If


    End Sub

    
    ''' <summary>
    ''' Keeps srcPath equal to the box text, so typing a path works the same as browsing for one.
    ''' </summary>
    Private Sub srcBox_TextChanged(sender As Object, e As EventArgs) Handles srcBox.TextChanged
        srcPath = srcBox.Text
    End Sub

    Private Sub desBox_TextChanged(sender As Object, e As EventArgs) Handles desBox.TextChanged
        desPath = desBox.Text
    End Sub

    Private Sub linkerBox_TextChanged(sender As Object, e As EventArgs) Handles linkerBox.TextChanged
        lnkPath = linkerBox.Text
    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
