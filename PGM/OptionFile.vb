Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6


Module OptionFile
#Region "imports from dll"
    Private Declare Function MultiByteToWideChar Lib "kernel32" _
                        (ByVal CodePage As Integer, _
                         ByVal dwFlags As Integer, _
                         ByVal lpMultiByteStr As String, _
                         ByVal cchMultiByte As Integer, _
                         ByRef lpWideCharStr() As Byte, _
                         ByVal cchWideChar As Integer) As Integer

    ''' <summary>
    ''' Declare Ansi marshals each String argument as a null-terminated ANSI string, so the wrappers
    ''' below pass buffers that are filled with null characters, and they read names back from the
    ''' buffer they passed in.
    ''' </summary>
    Private Declare Ansi Function cOpenOF Lib "bin/OFdll.dll" (ByVal ofPath As String) As Integer
    Declare Ansi Sub CloseOF Lib "bin/OFdll.dll" ()
    Private Declare Ansi Function cReadNatTeams Lib "bin/OFdll.dll" (ByVal exePath As String) As Integer
    Private Declare Ansi Function cReadNationality Lib "bin/OFdll.dll" (ByVal exePath As String) As Integer
    Private Declare Ansi Function cGetPlayerName Lib "bin/OFdll.dll" (ByVal PlayerID As Integer, ByVal buf As String) As Integer
    Private Declare Ansi Function cGetPlayerNationality Lib "bin/OFdll.dll" (ByVal PlayerID As Integer, ByVal buf As String) As Integer
    Private Declare Ansi Function cGetTeamName Lib "bin/OFdll.dll" (ByVal TeamID As Integer, ByVal buf As String) As Integer
    ''' <summary>
    ''' Callers pass the first element of an Integer array ByRef, so the library writes ids from
    ''' that address onward. The array must hold as many slots as the library may fill: 32 for a
    ''' team and 5184 for the non-affiliated list.
    ''' </summary>
    Private Declare Ansi Function cGetTeamPlayers Lib "bin/OFdll.dll" (ByVal TeamID As Integer, ByRef PlayerList As Integer) As Integer
    Private Declare Ansi Function cGetNonAffilated Lib "bin/OFdll.dll" (ByRef PlayerList As Integer) As Integer
    Private Declare Ansi Function cExtractTexture Lib "bin/OFdll.dll" (ByVal sPath As String, ByVal texNum As Integer, ByVal sTarget As String) As Integer

#End Region

    ' ---------- Extract Texture ------------------------------
    Function ExtractFaceTexture(ByVal sPath As String, ByVal sTarget As String) As Integer
        ' The middle argument picks which texture of the file the library extracts: the face uses
        ' 3 and the hair uses 2. The library's return value is passed back unchanged.
        Return cExtractTexture(sPath, 3, sTarget)
    End Function
    Function ExtractHairTexture(ByVal sPath As String, ByVal sTarget As String) As Integer
        Return cExtractTexture(sPath, 2, sTarget)
    End Function

    ' ----------------- Get the list of non-affilated players ------------------
    Function GetNonAffilatedList(ByRef numPlayers) As Object
        ' 5184 slots (indices 0 to 5183) are the most ids the library can write here.
        Dim idList(5183) As Integer

        ' The return value is the number of ids written, and it goes back to the caller through
        ' the ByRef numPlayers.
        numPlayers = cGetNonAffilated(idList(0))

        If numPlayers > 0 Then
            ' The array shrinks to the real count, so 12 players leaves indices 0 to 11.
            ReDim Preserve idList(numPlayers - 1)
        Else
            ' On a zero or negative count, one slot holding 0 remains, so callers must loop on
            ' numPlayers rather than on the array length.
            ReDim idList(0)
        End If

        Return VB6.CopyArray(idList)

    End Function
    'Open the given Pro Evolution Soccer offset file
    Function OpenOF(ByVal ofPath As String) As Boolean
        ' The 4096-character buffer leaves room for long paths. The null padding after the path
        ' ends the string for the native side.
        Dim f As New VB6.FixedLengthString(4096)

        f.Value = New String(ControlChars.NullChar, 4096)
        ' The Mid statement overwrites the start of the null-filled buffer in place, so the path
        ' is followed directly by null characters.
        Mid(f.Value, 1, Len(ofPath)) = ofPath

        ' Any nonzero return counts as success. ReadNatTeams and ReadNationality below use the
        ' same buffer pattern and test.
        If cOpenOF(f.Value) = 0 Then
            OpenOF = False
        Else
            OpenOF = True
        End If
    End Function

    'Detect Natteams
    Function ReadNatTeams(ByVal exePath As String) As Boolean
        Dim f As New VB6.FixedLengthString(4096)

        f.Value = New String(ControlChars.NullChar, 4096)
        Mid(f.Value, 1, Len(exePath)) = exePath

        If cReadNatTeams(f.Value) = 0 Then
            ReadNatTeams = False
        Else
            ReadNatTeams = True
        End If
    End Function

    'Detect Nationality
    Function ReadNationality(ByVal exePath As String) As Boolean
        Dim f As New VB6.FixedLengthString(4096)

        f.Value = New String(ControlChars.NullChar, 4096)
        Mid(f.Value, 1, Len(exePath)) = exePath
        If cReadNationality(f.Value) = 0 Then
            ReadNationality = False
        Else
            ReadNationality = True
        End If
    End Function

    ' ------------------- Players -----------------------------------------------
    Function GetPlayerName(ByVal PlayerID As Integer) As String
        ' The library writes the name into this 256-character null-filled buffer, and the text
        ' before the first null is kept.
        Dim pName As New VB6.FixedLengthString(256)
        pName.Value = New String(ControlChars.NullChar, 256)
        If cGetPlayerName(PlayerID, pName.Value) = 0 Then
            GetPlayerName = ""
        ElseIf InStr(LCase(pName.Value), "<unused") Then
            GetPlayerName = ""
        Else
            GetPlayerName = RemoveNullChars(pName.Value)
        End If
    End Function
    Function GetPlayerNationality(ByVal PlayerID As Integer) As String
        Dim pNat As New VB6.FixedLengthString(256)
        pNat.Value = New String(ControlChars.NullChar, 256)
        If cGetPlayerNationality(PlayerID, pNat.Value) = 0 Then
            GetPlayerNationality = ""
        Else
            GetPlayerNationality = RemoveNullChars(pNat.Value)
        End If
    End Function


    ' -----------------Team Procedures--------------------------------------------
    Function GetTeamName(ByVal TeamID As Integer) As String
        ' Team 204 is never sent to the library and gets a fixed name. It matches the 204 that
        ' getplayerteamid returns for a player in no team list.
        If TeamID = 204 Then
            GetTeamName = "Non-Affiliated"
        Else
            Dim tName As New VB6.FixedLengthString(256)

            tName.Value = New String(ControlChars.NullChar, 256)
            If cGetTeamName(TeamID, tName.Value) = 0 Then
                GetTeamName = ""
            Else
                GetTeamName = RemoveNullChars(tName.Value)
            End If

        End If
    End Function
    Function GetTeamPlayerList(ByVal TeamID As Integer) As Object
        ' 32 slots is one team list. The library's return value is ignored, so slots it does not
        ' fill stay 0, and fill_lstteam skips zeros.
        Dim players(31) As Integer

        cGetTeamPlayers(TeamID, players(0))

        Return VB6.CopyArray(players)
    End Function

    Private Function RemoveNullChars(ByVal s As String) As String
        Dim t As Short

        ' InStr is 1-based, so for "Ronaldo" followed by nulls t is 8 and Left keeps 7 characters.
        t = InStr(s, ControlChars.NullChar)
        If t = 0 Then
            ' A buffer with no null at all, meaning text that fills every slot, gives "" rather
            ' than the text.
            RemoveNullChars = ""
        Else
            RemoveNullChars = Left(s, t - 1)
        End If
    End Function
    ''' <summary>
    ''' This only forwards to CloseOF in the library.
    ''' </summary>
    Public Sub closeOP()
        CloseOF()
    End Sub
End Module
