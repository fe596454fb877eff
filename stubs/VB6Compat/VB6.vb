' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility.VB6), which
' this machine does not have: FixedLengthString and CopyArray, the members the program calls.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class FixedLengthString
        Private ReadOnly length As Integer
        Private text As String

        Public Sub New(ByVal MaxChars As Integer)
            length = MaxChars
            text = New String(" "c, MaxChars)
        End Sub

        ' Always MaxChars long: a shorter value is padded with spaces, a longer one cut.
        Public Property Value As String
            Get
                Return text
            End Get
            Set(ByVal v As String)
                If v Is Nothing Then v = ""
                text = If(v.Length >= length, v.Substring(0, length), v.PadRight(length))
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return text
        End Function
    End Class

    Public Module Support
        Public Function CopyArray(ByVal Source As Array) As Array
            If Source Is Nothing Then Return Nothing
            Return DirectCast(Source.Clone(), Array)
        End Function
    End Module
End Namespace
