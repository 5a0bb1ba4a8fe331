''' <summary>
''' Summary description for cf.
''' </summary>
Public Class cf
    ''' <summary>
    ''' FileSystemObject created in New; the methods use it for existence checks, path splitting,
    ''' folder listing and deletes.
    ''' </summary>
    Private fso
	''' <summary>
	''' Shell object whose Run launches the converter; ConvertR3D declares its own local copy
	''' instead of using this one.
	''' </summary>
	Private WshShell
    Private defaultr3dswitches = ""
    Private defaultoutputpath = "RAW"
    ''' <summary>
    ''' Appended to the full source file name, not in place of its extension, so "b.R3D" becomes
    ''' "b.R3D.dpx".
    ''' </summary>
    Private defaultoutputformat = ".dpx"
    ''' <summary>
    ''' When 1, ConvertPath descends into non-hidden subfolders before handling the files of the
    ''' current folder.
    ''' </summary>
    Private recursedirectories = 1
    ''' <summary>
    ''' Window-style values for Run: 0 hides the launched process's window, 1 shows it.
    ''' </summary>
    Private Const numHideWindow = 0
    Private Const numShowWindow = 1
    ''' <summary>
    ''' Passing True to Run blocks until the process exits and makes Run return its exit code.
    ''' </summary>
    Private Const blnWaitOnReturn = true

	Private strCurrentDirectoryPathName
    Private showpopups
    '*************************************************************************
    Public Sub New()
        '*************************************************************************
        fso = CreateObject("Scripting.FileSystemObject", "")
        ' Both shared objects exist only after construction, so every method that uses them needs
        ' an instance built through New.
        WshShell = CreateObject("WScript.Shell", "")

    End Sub
    '*************************************************************************


    Private Sub test()
        Dim oexec
        Dim lineout As String
        Dim strCommandLine As String
        Dim strR3DPathName As String
        strR3DPathName = "C:/temp3/b.R3D"
        strCommandLine = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\temp\Dalritec\dalritec_lib9.exe """ & strR3DPathName & """ ""C:\Users\PC\AppData\Local\temp\Dalritec\redstills\bn%04d.dpx"
        ' Exec starts the process without waiting; the ReadLine below blocks until the first
        ' output line arrives.
        oexec = WshShell.Exec(strCommandLine & " 2>&1 """)
        lineout = oexec.StdOut.ReadLine
    End Sub


    Public Sub ConvertR3dToDpx(ByVal Source As String, ByVal RedFilename As String, ByVal Cores As Short)

        ' r2cf returns a 0 val when successfull

        Dim strCommandLine As String

        ' Command is the executable, "-t" with the core count, the quoted source, then an output
        ' pattern ending in a %04d four-digit field before ".dpx", e.g. RedFilename "clip" gives a
        ' pattern ending "clipn%04d.dpx".
        strCommandLine = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\temp\Dalritec\dalritec_lib9.exe -t" & Cores & " """ & Source & """ """ & System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\temp\Dalritec\redstills\" & RedFilename & "n%04d.dpx"
        ' Runs hidden and waits; the exit code Run returns is discarded.
        WshShell.Run(strCommandLine, numHideWindow, blnWaitOnReturn)

    End Sub

    Public Sub ConvertCFToDpx(ByVal Source As String, ByVal CFFilename As String, ByVal Cores As Short)

        ' r2cf returns a 0 val when successfull

        Dim strCommandLine As String

        ' Same shape as ConvertR3dToDpx, but with a different executable and the "cf" output
        ' subfolder.
        strCommandLine = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\temp\Dalritec\dalritec_lib10.exe -t" & Cores & " """ & Source & """ """ & System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\temp\Dalritec\cf\" & CFFilename & "n%04d.dpx"
        WshShell.Run(strCommandLine, numHideWindow, blnWaitOnReturn)

    End Sub

    '*************************************************************************
    Public Sub ConvertR3D(ByVal strFilePathName, ByVal strOutPath)
        '*************************************************************************
        Dim strTempFilePathName As String
        Dim strOutPutFilePathName
        Dim strFC As String
        Dim lngFileSize
        Dim lngFC As Integer

        Dim lngRedFrameMode As Integer
        Dim lngOption As Integer
        Dim strFrameRate As String
        Dim WshShell
        Dim tempfc
        Dim temppath

        WshShell = CreateObject("WScript.Shell", "")
        ' These fixed settings route output into a "RAW" subfolder under strOutPath (lngFC is 0),
        ' not beside the source.
        strFC = "RAW"
        lngFC = 0
        lngRedFrameMode = 1
        strTempFilePathName = ""
        strFrameRate = ""

        ' A missing source file makes the call do nothing.
        If fso.FileExists(strFilePathName) Then
            If strFC = "" Then
                tempfc = ""
            Else
                tempfc = strFC & "/"
            End If
            '*
            If lngFC = 1 Then
                temppath = fso.GetParentFolderName(strFilePathName) & "/" & tempfc
                strOutPutFilePathName = fso.GetParentFolderName(strFilePathName) & "/" & tempfc & fso.GetFileName(strFilePathName) & defaultoutputformat

            Else

                ' Example: strOutPath "D:/out" and source "C:/clips/A001_001.R3D" give temppath
                ' "D:/out/RAW/" and output "D:/out/RAW/A001_001.R3D.dpx".
                temppath = strOutPath & "/" & tempfc
                strOutPutFilePathName = strOutPath & "/" & tempfc & fso.GetFileName(strFilePathName) & defaultoutputformat
            End If

            ' An output that already exists is skipped, so rerunning over the same folders
            ' converts only what is missing.
            If fso.FileExists(strOutPutFilePathName) Then

            Else
                lngFileSize = 0
                Dim xfound
                xfound = 0
                ' InStr returns a position or 0, so the sum is positive if any suffix _002 through
                ' _009 appears, compared case-insensitively; "A001_003.r3d" is skipped, while _001
                ' and _010 are not.
                xfound = xfound + InStr(1, strFilePathName, "_002.R3D", CompareMethod.Text)
                xfound = xfound + InStr(1, strFilePathName, "_003.R3D", CompareMethod.Text)
                xfound = xfound + InStr(1, strFilePathName, "_004.R3D", CompareMethod.Text)
                xfound = xfound + InStr(1, strFilePathName, "_005.R3D", CompareMethod.Text)
                xfound = xfound + InStr(1, strFilePathName, "_006.R3D", CompareMethod.Text)
                xfound = xfound + InStr(1, strFilePathName, "_007.R3D", CompareMethod.Text)
                xfound = xfound + InStr(1, strFilePathName, "_008.R3D", CompareMethod.Text)
                xfound = xfound + InStr(1, strFilePathName, "_009.R3D", CompareMethod.Text)

                If xfound > 0 Then
                    ' lngFileSize acts as a skip flag here: 1 means do not convert.
                    lngFileSize = 1
                End If

                Dim strShell

                If fso.FileExists(strTempFilePathName) Then
                    ' When the list file exists, sources whose names appear in none of its lines
                    ' are skipped.
                    If FindStringInTextFile(fso, strTempFilePathName, fso.GetFileName(strFilePathName)) = 0 Then
                        lngFileSize = 1
                    End If
                End If


                If lngFileSize = 0 Then

                    Try
                        ' Errors are swallowed; an existing folder is not an error.
                        System.IO.Directory.CreateDirectory(CStr(temppath))
                    Catch ex As Exception
                    End Try
                    ' Opens a visible console that runs "cd" and waits for it before the
                    ' conversion starts.
                    WshShell.Run("cmd /c cd", 1, True)
                    strShell = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\temp\Dalritec\dalritec_lib9.exe """ & strFilePathName & """ " & """" & strOutPutFilePathName & """"
                    WshShell.CurrentDirectory = System.IO.Path.GetDirectoryName(strFilePathName)
                    If fso.FileExists("r2cf.exe") Then
                    Else
                        ' If "r2cf.exe" is not found relative to the source folder, the parent
                        ' folder is used as the working directory instead.
                        WshShell.CurrentDirectory = ".."
                    End If
                    ' Exit code 1 asks whether to delete the partial output; exit code 2 deletes
                    ' it and retries once.
                    lngOption = WshShell.Run(strShell, 1, True)
                    If lngOption = 1 Then
                        Dim myanswer As Microsoft.VisualBasic.MsgBoxResult
                        myanswer = MsgBox("Auto delete the incomplete file (" & strOutPutFilePathName & ")?", MsgBoxStyle.YesNo, "R2CF script")
                        If myanswer = MsgBoxResult.Yes Then
                            If fso.FileExists(strOutPutFilePathName) Then fso.DeleteFile(strOutPutFilePathName) ' the converter may have written nothing
                        End If
                    End If

                    If lngOption = 2 Then
                        If fso.FileExists(strOutPutFilePathName) Then fso.DeleteFile(strOutPutFilePathName)
                        lngOption = WshShell.Run(strShell, 1, True)
                        If lngOption = 1 Then
                            Dim myanswer As Microsoft.VisualBasic.MsgBoxResult
                            myanswer = MsgBox("Auto delete the incomplete file (" & strOutPutFilePathName & ")?", MsgBoxStyle.YesNo, "R2CF script")
                            If myanswer = MsgBoxResult.Yes Then
                                If fso.FileExists(strOutPutFilePathName) Then fso.DeleteFile(strOutPutFilePathName)
                            End If
                        End If
                    End If

                    ' Reached when the retry also returns 2: the output is deleted and a line is
                    ' appended to temppath & "errors.txt", e.g. "D:/out/RAW/errors.txt", since
                    ' temppath already ends in "/".
                    If lngOption = 2 Then
                        If fso.FileExists(strOutPutFilePathName) Then fso.DeleteFile(strOutPutFilePathName)
                        Try
                            System.IO.File.AppendAllText(CStr(temppath) & "errors.txt", "failed to convert  " & CStr(strFilePathName) & " " & vbCrLf)
                        Catch ex As Exception
                        End Try
                    End If
                End If

            End If

        Else
        End If

    End Sub

    ''' <summary>
    ''' Prefixes each cmd metacharacter with a caret, handling "^" first so inserted carets are not
    ''' escaped again; "a&amp;b" becomes "a^&amp;b".
    ''' </summary>
    Private Function EscapeForCmd(ByVal value) As String
        Dim result As String = CStr(value)
        For Each special As String In New String() {"^", "&", "|", "<", ">", "(", ")"}
            result = result.Replace(special, "^" & special)
        Next
        Return result
    End Function

    Public Sub ConvertPath(ByVal strDirectoryPathName, ByVal strOutputPathName)
        Dim thisfiles, thisfolder, thisfile, thissubFolder, currentfolder, fileref
        ' Each recursive call resets the shell's current directory to the folder being walked.
        WshShell.CurrentDirectory = strDirectoryPathName
        thisfolder = fso.GetFolder(strDirectoryPathName)
        thisfiles = thisfolder.Files
        thissubFolder = thisfolder.SubFolders
        If recursedirectories = 1 Then
            For Each currentfolder In thissubFolder
                Dim targetpath
                targetpath = currentfolder.Path
                ' Bit 2 of the folder attributes is Hidden; hidden folders and everything under
                ' them are skipped.
                If currentfolder.Attributes And 2 Then
                Else
                    Call ConvertPath(targetpath, strOutputPathName)
                End If
            Next
        End If
        For Each thisfile In thisfiles
            Dim fileextension
            fileref = thisfile.Path
            fileextension = fso.GetExtensionName(fileref)
            ' The two checks cover the lowercase and uppercase extension; each match hands the
            ' file to ConvertR3D with the same output root.
            If fileextension = "r3d" Then
                ConvertR3D(fileref, strOutputPathName)
            End If
            If fileextension = "R3D" Then
                ConvertR3D(fileref, strOutputPathName)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows an open-file dialog and returns the chosen path, or "" on cancel; an empty directory
    ''' starts in My Documents and an empty filter allows all files.
    ''' </summary>
    Public Function GetFileNameDialog(ByVal myDir, ByVal myFilter)
        Dim FileLow
        Dim d
        d = CreateObject("UserAccounts.CommonDialog", "")
        If myDir = "" Then
            d.InitialDir = CreateObject("WScript.Shell", "").SpecialFolders("MyDocuments")
        Else
            d.InitialDir = myDir
        End If
        If myFilter = "" Then
            d.Filter = "All files|*.*"
        Else
            d.Filter = myFilter
        End If
        If d.ShowOpen Then
            FileLow = d.FileName
        Else
            FileLow = ""
        End If
        GetFileNameDialog = FileLow
    End Function

    ''' <summary>
    ''' Returns 1 if any qualifying line contains sLookFor case-insensitively, else 0, including
    ''' when the file does not exist.
    ''' </summary>
    Public Function FindStringInTextFile(ByVal oFSO, ByVal sParseFile, ByVal sLookFor)
        Dim iFound
        Dim oParseStream
        Dim sLine
        Dim lLen

        iFound = 0
        ' Existence is checked with the class field, but the file is opened with the oFSO
        ' argument; mode 1 opens it for reading.
        If fso.FileExists(sParseFile) Then
            oParseStream = oFSO.OpenTextFile(sParseFile, 1)
            Do Until oParseStream.AtEndOfStream
                'Read each line, compare it as we cycle through.
                sLine = oParseStream.ReadLine()
                lLen = Len(sLine)
                ' Lines of four characters or fewer are never searched, so a name like "ab" on its
                ' own line is not found; reading continues to the end after a match.
                If lLen > 4 Then
                    If InStr(1, sLine, sLookFor, CompareMethod.Text) > 0 Then
                        iFound = 1
                    End If
                End If
            Loop
            oParseStream.Close()
        End If
        FindStringInTextFile = iFound
    End Function
End Class
