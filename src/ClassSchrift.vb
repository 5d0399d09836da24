''' <summary>
''' Holds one text style: a name, a font name, a color, a size and four style settings for
''' underline, italic, bold and strike. The four style settings are kept as strings rather than
''' Booleans. Each property reads and writes its own private field without checks, so any value,
''' including Nothing, is accepted. Size is stored in a Single and returned through CInt. A whole
''' number up to 16777216 in magnitude therefore comes back unchanged, but larger ones may come back
''' rounded.
''' </summary>
Public Class ClassSchrift
    Private i1, i2, i3, i4, i5, i6 As Single
    Private i7, i8, i9, i10 As Single
    Private s1, s2, s3, s4, s5, s6 As String
    Private r1, r2, r3 As Integer
    Private g1, g2, g3 As Integer
    Private b1, b2, b3 As Integer
    Private col1 As System.Drawing.Color

    Property name() As String
        Get
            Return s6
        End Get
        Set(ByVal value As String)
            s6 = value
        End Set
    End Property


    Property font() As String
        Get
            Return s1
        End Get
        Set(ByVal value As String)
            s1 = value
        End Set
    End Property

    Property color() As System.Drawing.Color
        Get
            Return col1
        End Get
        Set(ByVal value As System.Drawing.Color)
            col1 = value
        End Set
    End Property

    Property Size() As Integer
        Get
            Return CInt(i1)
        End Get
        Set(ByVal value As Integer)
            i1 = value
        End Set
    End Property

    Property Underline() As String
        Get
            Return s2
        End Get
        Set(ByVal value As String)
            s2 = value
        End Set
    End Property

    Property Italic() As String
        Get
            Return s3
        End Get
        Set(ByVal value As String)
            s3 = value
        End Set
    End Property

    Property Bold() As String
        Get
            Return s4
        End Get
        Set(ByVal value As String)
            s4 = value
        End Set
    End Property

    Property Strike() As String
        Get
            Return s5
        End Get
        Set(ByVal value As String)
            s5 = value
        End Set
    End Property

End Class
