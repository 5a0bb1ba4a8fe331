' Stand-in for the Windows Script Host shell object (ProgId WScript.Shell) that cf.vb creates with
' CreateObject: it runs command lines as processes of this system.
Imports System.Runtime.InteropServices

<ProgId("WScript.Shell")>
Public Class WshShell

    ''' <summary>The current directory of the program, as the shell object's is.</summary>
    Public Property CurrentDirectory As String
        Get
            Return Environment.CurrentDirectory
        End Get
        Set(value As String)
            Environment.CurrentDirectory = value
        End Set
    End Property

    ''' <summary>
    ''' Runs a command line; with waitOnReturn it waits and returns the exit code, else 0.
    ''' windowStyle has no meaning here.
    ''' </summary>
    Public Function Run(command As String, Optional windowStyle As Integer = 1, Optional waitOnReturn As Boolean = False) As Integer
        Using started As Process = Start(command, False)
            If Not waitOnReturn Then Return 0
            started.WaitForExit()
            Return started.ExitCode
        End Using
    End Function

    ''' <summary>Starts a command line and hands back its output streams (StdOut, StdErr).</summary>
    Public Function Exec(command As String) As WshExec
        Return New WshExec(Start(command, True))
    End Function

    ''' <summary>
    ''' Splits a Windows command line into the program and its arguments (double quotes group,
    ''' an unclosed quote runs to the end) and starts it.
    ''' </summary>
    Private Shared Function Start(command As String, redirect As Boolean) As Process
        Dim args As New List(Of String)
        Dim current As New Text.StringBuilder
        Dim quoted As Boolean = False
        Dim any As Boolean = False
        For Each c As Char In command
            If c = """"c Then
                quoted = Not quoted
                any = True
            ElseIf Char.IsWhiteSpace(c) AndAlso Not quoted Then
                If any Then args.Add(current.ToString())
                current.Clear()
                any = False
            Else
                current.Append(c)
                any = True
            End If
        Next
        If any Then args.Add(current.ToString())

        Dim info As New ProcessStartInfo(args(0), String.Join(" ", args.Skip(1).Select(Function(a) """" & a.Replace("""", "\""") & """"))) With {
            .UseShellExecute = False, .RedirectStandardOutput = redirect, .RedirectStandardError = redirect}
        Return Process.Start(info)
    End Function

End Class

''' <summary>A command started by Exec.</summary>
Public Class WshExec
    Private ReadOnly started As Process

    Friend Sub New(started As Process)
        Me.started = started
    End Sub

    Public ReadOnly Property StdOut As StreamReader
        Get
            Return started.StandardOutput
        End Get
    End Property
End Class
