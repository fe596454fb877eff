Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Partial Public Class stadinfo
        ''' <summary>
        ''' Each value is stored as text. importstad passes "0", "0" and "None" when info.txt lacks
        ''' a key, and viewteamstad copies the values unchanged into the stadium text boxes.
        ''' </summary>
        Public built As String
        Public capacity As String
        Public city As String

        Public Sub New(ByVal b As String, ByVal cap As String, ByVal c As String)
            built = b
            capacity = cap
            city = c
        End Sub

        ''' <summary>
        ''' Any list or string conversion of a stadinfo shows only the built value.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return built
        End Function
    End Class

#Region "Backup Manager"
    Private Class backupfolder
        Public name As String
        Public path As String

        Public Sub New(ByVal nm As String, ByVal p As String)
            name = nm
            path = p
        End Sub

        ''' <summary>
        ''' Displaying or converting this object shows only name, while path is kept alongside it.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return name
        End Function

    End Class


#End Region


#Region "Faces/Players Manager Procedures"
    Public Class namepath
        Public name As String
        Public path As String
        Public Sub New(ByVal nm As String, ByVal p As String)
            name = nm
            path = p
        End Sub
        ''' <summary>
        ''' As with backupfolder, display shows name and path is only carried.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return name
        End Function
    End Class
#End Region


#Region "Balls Manager"
    Public Class ball
        Public name As String
        Public model As String
        Public texture As String

        Public Sub New(ByVal nm As String, ByVal mdl As String, ByVal text As String)
            name = nm
            model = mdl
            texture = text
        End Sub

        ''' <summary>
        ''' Display shows name only, while model and texture are carried unseen.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return name
        End Function
    End Class
#End Region


End Class
