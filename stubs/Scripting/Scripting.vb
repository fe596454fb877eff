' Stand-in for the Windows Scripting Runtime (scrrun.dll, Scripting.FileSystemObject), which
' this machine does not have. Only the members the program calls, doing real reads and writes
' with System.IO. A write reaches the disk at once, so a stream left unclosed loses nothing.
Namespace Scripting

    Public Enum IOMode
        ForReading = 1
        ForWriting = 2
        ForAppending = 8
    End Enum

    Public Enum Tristate
        TristateUseDefault = -2
        TristateMixed = -2
        TristateTrue = -1
        TristateFalse = 0
    End Enum

    Public Class FileSystemObject
        Public Function OpenTextFile(ByVal FileName As String, Optional ByVal IOMode As IOMode = IOMode.ForReading, Optional ByVal Create As Boolean = False, Optional ByVal Format As Tristate = Tristate.TristateFalse) As TextStream
            If Not File.Exists(FileName) Then
                If Not Create Then Throw New FileNotFoundException("File not found", FileName)
                File.WriteAllText(FileName, "")
            End If
            Dim enc As Encoding = If(Format = Tristate.TristateTrue, Encoding.Unicode, Encoding.Default)
            If IOMode = IOMode.ForWriting Then File.WriteAllText(FileName, "")
            Return New TextStream(FileName, enc, IOMode = IOMode.ForReading)
        End Function

        Public Function CreateTextFile(ByVal FileName As String, Optional ByVal Overwrite As Boolean = True, Optional ByVal Unicode As Boolean = False) As TextStream
            If File.Exists(FileName) AndAlso Not Overwrite Then Throw New IOException("File already exists: " & FileName)
            Dim enc As Encoding = If(Unicode, Encoding.Unicode, Encoding.Default)
            File.WriteAllBytes(FileName, If(Unicode, enc.GetPreamble(), New Byte() {}))
            Return New TextStream(FileName, enc, False)
        End Function

        Public Function GetExtensionName(ByVal Path As String) As String
            Return IO.Path.GetExtension(Path).TrimStart("."c)
        End Function
    End Class

    Public Class FileSystemObjectClass
        Inherits FileSystemObject
    End Class

    Public Class TextStream
        Private ReadOnly fileName As String
        Private ReadOnly enc As Encoding
        Private reader As StringReader

        Friend Sub New(ByVal name As String, ByVal encoding As Encoding, ByVal forReading As Boolean)
            fileName = name
            enc = encoding
            If forReading Then reader = New StringReader(File.ReadAllText(name, encoding))
        End Sub

        Public ReadOnly Property AtEndOfStream As Boolean
            Get
                Return reader Is Nothing OrElse reader.Peek() = -1
            End Get
        End Property

        Public Function ReadLine() As String
            ' At the end of the text this returns Nothing, unlike the Scripting runtime's
            ' ReadLine, which raises an "Input past end of file" error.
            Return reader.ReadLine()
        End Function

        Public Sub SkipLine()
            reader.ReadLine()
        End Sub

        Public Function ReadAll() As String
            Return reader.ReadToEnd()
        End Function

        Public Sub Write(ByVal Text As String)
            Dim bytes As Byte() = enc.GetBytes(Text)
            Using stream As New FileStream(fileName, FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
                stream.Write(bytes, 0, bytes.Length)
            End Using
        End Sub

        Public Sub WriteLine(Optional ByVal Text As String = "")
            Write(Text & vbCrLf)
        End Sub

        Public Sub Close()
            reader = Nothing
        End Sub
    End Class
End Namespace
