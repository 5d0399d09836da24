''' <summary>
''' Keeps named teams, each with an auto-numbered Id and a list of member names, in the shared
''' ModInit.teams collection keyed by team name. AddTeam builds a team, gives it the next AutoWert
''' and adds it under its name. AddMitarbeiter appends a name to one team's list.
''' GetMitarbeiterInTeam finds a team by name and scans its members for an exact match, returning
''' False when the team is absent.
''' </summary>
Public Class ClassTeam
    Private i1 As Integer
    Private s1 As String
    Public Mitarbeiter As List(Of String)
    Private Shared share1 As Integer


    Property Id() As Integer
        Get
            Return i1
        End Get
        Set(ByVal value As Integer)
            i1 = value
        End Set
    End Property

    Shared Property AutoWert() As Integer

        Get
            Return share1

        End Get

        Set(ByVal value As Integer)

            share1 = value

        End Set

    End Property

    Property name() As String
        Get
            Return s1
        End Get
        Set(ByVal value As String)
            s1 = value
        End Set
    End Property


    Public Shared Sub AddTeam(ByVal name As String)
        Dim u As New ClassTeam

        ' The counter is raised before it is assigned, so the first team gets Id 1 and the second
        ' gets 2.
        AutoWert = AutoWert + 1
        u.name = name
        u.Id = AutoWert
        ' The list is created here, so AddMitarbeiter works only on teams built through AddTeam.
        u.Mitarbeiter = New List(Of String)
        ModInit.teams.Add(u.name, u)
    End Sub

    Public Sub AddMitarbeiter(ByVal name As String)
        Mitarbeiter.Add(name)
    End Sub

    Public Shared Function GetMitarbeiterInTeam(ByVal mitarbeiter As String, ByVal team As String) As Boolean
        If teams.Count > 0 AndAlso teams.ContainsKey(team) Then
            For Each st As String In teams(team).Mitarbeiter
                If st = mitarbeiter Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function
End Class
