' Finds the GDB folder from the gdb.dir line of kload.cfg in the kitserver folder beside
' common.pesdir, asking the user to pick that folder if it is missing. The result is stored in
' gdbpath, and the program ends if kload.cfg can't be read or the GDB folder doesn't exist.
Imports System.IO

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Private Sub setgdb()
        On Error Resume Next
        Dim pesDir As String = FileIO.FileSystem.GetFileInfo(common.pesdir).DirectoryName & "\"
        Dim kitserverfolder = pesDir & "kitserver"
        ' From here on, any error jumps to kloaderr, which reports it and ends the program.
        On Error GoTo kloaderr

        If Directory.Exists(kitserverfolder) = False Then
            MsgBox("Choose your kitserver folder", MsgBoxStyle.Exclamation, "Error")
            With FolderBrowserDialog1
                .Description = "Select your kitserver folder"
                .ShowDialog()
                kitserverfolder = .SelectedPath
            End With
        End If
        fsostream = fso.OpenTextFile(kitserverfolder & "\kload.cfg", Scripting.IOMode.ForReading)
        Dim s As String
        Do Until fsostream.AtEndOfStream = True
            s = fsostream.ReadLine
            If s.StartsWith("gdb.dir") = True Then
                ' Takes the text after the first "=", trims it and strips quotes, so gdb.dir =
                ' "C:\data" gives C:\data and then gdbpath C:\data\GDB\.
                s = Replace(Trim(Split(s, "=")(1)), """", "")
                ' A value of .\ means the GDB folder sits inside the kitserver folder.
                If s = ".\" Then
                    gdbpath = kitserverfolder & "\GDB\"
                Else
                    If s.EndsWith("\") = True Then
                        gdbpath = s & "GDB\"
                    Else
                        gdbpath = s & "\GDB\"
                    End If
                End If
                ' Only the first gdb.dir line is used.
                Exit Do
            End If
        Loop
        ' With no gdb.dir line, gdbpath keeps whatever value it already had.
        If Directory.Exists(gdbpath) = False Then
            MsgBox("GDB folder not found", MsgBoxStyle.Critical, "Error")
            End
        End If
        fsostream.Close()
        fsostream = Nothing
        Exit Sub

kloaderr:
        MsgBox("Error reading kload.cfg", MsgBoxStyle.Critical, "Error!")
        End
    End Sub

End Class
