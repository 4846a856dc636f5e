' Stand-in for Microsoft Agent's AgentObjects control, which does not exist on Linux. It is a
' plain stand-in for a host program, with no animation and no speech: each request writes one line
' to standard output (character, action, text), and spoken text holding \mrk=N\ raises the owning
' Agent's Bookmark(N) event once the message loop runs again, as the real control does after
' speaking.

Public Class Agent
    Public Event Bookmark(ByVal BookmarkID As Integer)
    Public Connected As Boolean
    Public ReadOnly Characters As IAgentCtlCharacters

    Public Sub New()
        Characters = New IAgentCtlCharacters(Me)
    End Sub

    Friend Sub RaiseBookmark(ByVal BookmarkID As Integer)
        RaiseEvent Bookmark(BookmarkID)
    End Sub
End Class

Public Class IAgentCtlCharacters
    Private ReadOnly owner As Agent
    Private ReadOnly loaded As New Dictionary(Of String, IAgentCtlCharacterEx)(StringComparer.OrdinalIgnoreCase)

    Friend Sub New(ByVal owner As Agent)
        Me.owner = owner
    End Sub

    ''' <summary>
    ''' Load here only records the name and prints a line, ignoring the LoadKey file, whereas the
    ''' real control reads the character's data from that file.
    ''' </summary>
    Public Function Load(ByVal CharacterID As String, ByVal LoadKey As String) As IAgentCtlRequest
        loaded(CharacterID) = New IAgentCtlCharacterEx(owner, CharacterID)
        Return loaded(CharacterID).Request("Load", LoadKey)
    End Function

    Default Public ReadOnly Property Item(ByVal CharacterID As String) As IAgentCtlCharacterEx
        Get
            Return loaded(CharacterID)
        End Get
    End Property

    Public Function Character(ByVal CharacterID As String) As IAgentCtlCharacterEx
        Return loaded(CharacterID)
    End Function
End Class

Public Class IAgentCtlRequest
End Class

Public Class IAgentCtlBalloon
    Public FontName As String
    Public FontSize As Integer
End Class

Public Class IAgentCtlCharacter
    Private ReadOnly owner As Agent
    Private ReadOnly name As String
    Public ReadOnly Balloon As New IAgentCtlBalloon
    Public LanguageID As Integer
    Public Height As Short = 128
    Public Width As Short = 128

    Friend Sub New(ByVal owner As Agent, ByVal name As String)
        Me.owner = owner
        Me.name = name
    End Sub

    Friend Function Request(ByVal action As String, Optional ByVal text As String = "") As IAgentCtlRequest
        Console.WriteLine(name & " " & action & ": " & text)
        Return New IAgentCtlRequest
    End Function

    Public Function Show() As IAgentCtlRequest
        Return Request("Show")
    End Function

    Public Function Hide() As IAgentCtlRequest
        Return Request("Hide")
    End Function

    Public Function Speak(ByVal Text As String) As IAgentCtlRequest
        For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(Text, "\\mrk=(\d+)\\")
            Dim id As Integer = CInt(m.Groups(1).Value)
            Dim later As New System.Windows.Forms.Timer With {.Interval = 1, .Enabled = True}
            AddHandler later.Tick, Sub()
                                       later.Dispose()
                                       owner.RaiseBookmark(id)
                                   End Sub
        Next
        Return Request("Speak", Text)
    End Function

    Public Function Think(ByVal Text As String) As IAgentCtlRequest
        Return Request("Think", Text)
    End Function

    Public Function Play(ByVal Animation As String) As IAgentCtlRequest
        Return Request("Play", Animation)
    End Function

    Public Function MoveTo(ByVal x As Short, ByVal y As Short) As IAgentCtlRequest
        Return Request("MoveTo", x & "," & y)
    End Function

    Public Sub StopAll()
        Request("StopAll")
    End Sub

    ''' <summary>
    ''' The request to wait for is ignored here, whereas the real control holds this character's
    ''' queue until that request has finished.
    ''' </summary>
    Public Function Wait(ByVal WaitForRequest As IAgentCtlRequest) As IAgentCtlRequest
        Return Request("Wait")
    End Function
End Class

Public Class IAgentCtlCharacterEx
    Inherits IAgentCtlCharacter

    Friend Sub New(ByVal owner As Agent, ByVal name As String)
        MyBase.New(owner, name)
    End Sub
End Class
