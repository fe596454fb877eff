''' <summary>
''' Reads fields out of lines in the map text files, builds a lookup from player id to team, counts
''' the files under the target folders, and replaces accented letters with plain ones. The name-map
''' getters split a line on commas or on quote-comma pairs, cut off anything after "#", and remove
''' quotes and tabs. The ball getters show a message box and return Nothing when the field they need
''' is missing. fill_lstteam must run before getplayerteamid, which only reads the shared teamlist
''' that fill_lstteam fills. countfiles resets one counter in num, and the recursive count adds to
''' that counter.
''' </summary>
Module common
    Public Declare Function MakeSureDirectoryPathExists Lib "imagehlp.dll" (ByVal lpPath As String) As Integer
    Public num(2) As Long, lstmap(2) As ListBox, targetfolder(4) As String, pesdir As String, gdbpath As String, txt(2) As TextBox, lstteam(204) As ListBox, ofdir As String, saveneeded As Boolean
    Public teamlist As New SortedList()
    Public Const quotes As String = """"
    ''' <summary>
    ''' Returns the second comma field with quotes, tabs and any "#" comment removed, so
    ''' 12,"Ball",#x gives Ball. There is no error handler, so a line with no comma raises an error.
    ''' </summary>
    Public Function getnamemap(ByVal str As Object) As Object
        Dim value As Object = Split(str, ",")
        If InStr(value(1), "#") Then
            value(1) = Split(value(1), "#")(0)
        End If
        getnamemap = Trim(Replace(Replace(value(1), """", ""), vbTab, ""))
    End Function

    Public Function getballnamemap(ByVal str As Object) As Object
        On Error GoTo invalid
        ' Splitting on a quote followed by a comma keeps commas inside quoted names, so "Ball
        ' A","m","t" splits into "Ball A, "m and "t" and this returns Ball A.
        Dim value As Object = Split(str, """,")
        getballnamemap = Trim(Replace(Replace(value(0), """", ""), vbTab, ""))
        Exit Function
invalid:
        MsgBox(str & vbCrLf & "is an invalid... This entry will be ignored..Please correct it manually in your balls map.txt", MsgBoxStyle.Critical, "Invalid entry")
    End Function

    Public Function getballmodelmap(ByVal str As Object) As Object
        On Error GoTo invalid
        Dim value As Object = Split(str, """,")
        getballmodelmap = Trim(Replace(Replace(value(1), """", ""), vbTab, ""))
        Exit Function
invalid:
        MsgBox(str & vbCrLf & "is an invalid... This entry will be ignored..Please correct it manually in your balls map.txt", MsgBoxStyle.Critical, "Invalid entry")
    End Function

    Public Function getballtexturemap(ByVal str As Object) As Object
        On Error GoTo invalid
        Dim value As Object = Split(str, """,")
        ' The third field can carry a trailing "#" comment, which is cut off before the quotes are
        ' stripped.
        If InStr(value(2), "#") Then
            value(2) = Split(value(2), "#")(0)
        End If
        getballtexturemap = Trim(Replace(Replace(value(2), """", ""), vbTab, ""))
        Exit Function
invalid:
        MsgBox(str & vbCrLf & "is an invalid... This entry will be ignored..Please correct it manually in your balls map.txt", MsgBoxStyle.Critical, "Invalid entry")
    End Function

    Public Function getstadnamemap(ByVal str As String) As Object
        On Error Resume Next
        ' With no comma, IndexOf returns -1 and the Substring call takes the whole line.
        Dim index As Integer = str.IndexOf(",")
        str = Replace(str.Substring(index + 1, (str.Length - index) - 1), """", "").Replace(vbTab, "").Trim()
        If InStr(str, "#") Then
            getstadnamemap = Split(str, "#")(0)
        Else
            getstadnamemap = str
        End If
    End Function
    Public Function getidmap(ByVal str As Object) As Object
        Dim value As Object = Split(str, ",")
        ' Int floors the parsed number, so "12.7" gives 12.
        getidmap = Int(CDbl(Trim(value(0))))
    End Function

    Public Function gettmap(ByRef str As Object) As Object
        Dim value As Object = Split(str, ",")
        On Error GoTo invalid
        ' Only a line with exactly three comma fields gives a number. Any other line, or a third
        ' field that does not parse, gives -1.
        If UBound(value) = 2 Then
            If InStr(value(2), "#") Then
                value(2) = Split(value(2), "#")(0)
            End If
            gettmap = Int(Trim(value(2)))
        Else : gettmap = -1
        End If
        Exit Function
invalid:
        gettmap = -1
    End Function

    Public Function getplayerteamname(ByRef id) As Object
        Dim teamid, slot As Object, lst As Object
        getplayerteamname = "Non-Affiliated"
        ' Checks teams 57 to 203 in order, 32 slots each, and returns the name of the first team
        ' holding the id. Otherwise it returns "Non-Affiliated".
        For teamid = 57 To 203
            lst = OptionFile.GetTeamPlayerList(teamid)
            For slot = 0 To 31
                If lst(slot) = id Then getplayerteamname = OptionFile.GetTeamName(teamid) : Exit Function
            Next
        Next
    End Function
    Public Function getplayerteamid(ByVal id As Long, ByVal clubonly As Boolean) As Object
        ' 204 is returned for any id that teamlist does not hold.
        getplayerteamid = 204
        If teamlist.ContainsKey(id) Then getplayerteamid = teamlist(id)
    End Function
    Public Sub fill_lstteam()
        Dim t As Object
        ' Teams 57 to 203 are scanned first, so a player found there keeps that team. Teams 0 to
        ' 56 only add ids not already present, and zero or negative slots are skipped.
        For i As Long = 57 To 203
            t = OptionFile.GetTeamPlayerList(i)
            For j As Long = 0 To 31
                If t(j) > 0 Then
                    If Not teamlist.ContainsKey(CLng(t(j))) Then teamlist.Add(CLng(t(j)), i)
                End If
            Next
        Next
        For i As Long = 0 To 56
            t = OptionFile.GetTeamPlayerList(i)
            For j As Long = 0 To 31
                If t(j) > 0 Then
                    If Not teamlist.ContainsKey(CLng(t(j))) Then teamlist.Add(CLng(t(j)), i)
                End If
            Next
        Next
    End Sub
    Public Function countfiles(ByVal index) As Object
        num(index) = 0
        ' The root is built by plain concatenation, so targetfolder(index) is joined straight onto
        ' gdbpath.
        count(gdbpath & targetfolder(index) & "\", index)
        countfiles = num(index)
    End Function
    Public Sub count(ByVal dir, ByVal index)
        For Each subdir As String In System.IO.Directory.GetDirectories(dir)
            count(subdir, index)
        Next
        ' Files are added after all subfolders are visited. Folders themselves never add to the
        ' count.
        num(index) += System.IO.Directory.GetFiles(dir).Length
    End Sub

    ''' <summary>
    ''' The part of a path that lies below base, with "\" separators as map.txt holds it. Under Mono
    ''' the system joins a folder and a name with "/" (base & "/textures/x.png") and full paths
    ''' hold "/", so both sides are compared as Windows writes them; on Windows this is
    ''' Replace(full, base, "").
    ''' </summary>
    Public Function relpath(ByVal full As String, ByVal base As String) As String
        ' For example, full "C:/gdb\/textures/x.png" with base "C:/gdb" becomes "\textures\x.png",
        ' because "\/" is collapsed first. Replace here is case-sensitive.
        Return Replace(full.Replace("\/", "\").Replace("/", "\"), base.Replace("/", "\"), "")
    End Function

    Public Function encode(ByVal str As String) As Object
        Dim Buffer As New Text.StringBuilder
        'àáâãäå
        Dim clana = "À,Á,Â,Ã,Ä,Å,à,á,â,ã,ä,å"
        'èéêë
        Dim clane = "È,É,Ê,Ë,è,é,ê,ë"
        'ìíîï
        Dim clani = "Ì,Í,Î,Ï,ì,í,î,ï"
        'òóôõöð
        Dim clano = "Ò,Ó,Ô,ò,ó,ô,õ,ö,ð,Õ,Ö"
        'ùúûü
        Dim clanu = "Ù,Ú,Û,Ü,ù,ú,û,ü"
        'ýÿ
        Dim clany = "ý,ÿ,Ý"
        Dim clanae = "Æ,æ"
        Dim clann = "Ñ,ñ"
        Dim s As Char
        ' Each character is tested against the lists in turn, and capitals map to lowercase, so
        ' "Ñoño" becomes "nono" and "Æ" becomes "ae". Characters not in any list are copied
        ' unchanged.
        For i As Integer = 0 To str.Length - 1
            s = str(i)
            ' The lists above are comma-separated, so a comma is kept as it is.
            If s = "," Then
                Buffer.Append(s)
            ElseIf InStr(clana, s) > 0 Then
                Buffer.Append("a")
            ElseIf InStr(clane, s) > 0 Then
                Buffer.Append("e")
            ElseIf InStr(clani, s) > 0 Then
                Buffer.Append("i")
            ElseIf InStr(clano, s) > 0 Then
                Buffer.Append("o")
            ElseIf InStr(clanu, s) > 0 Then
                Buffer.Append("u")
            ElseIf InStr(clany, s) > 0 Then
                Buffer.Append("y")
            ElseIf InStr(clann, s) > 0 Then
                Buffer.Append("n")
            ElseIf InStr(clanae, s) > 0 Then
                Buffer.Append("ae")
            Else : Buffer.Append(s)
            End If
        Next
        encode = Buffer.ToString
    End Function
End Module
