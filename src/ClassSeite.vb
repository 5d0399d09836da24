''' <summary>
''' Keeps six Single values for a page layout: breite, höhe, querformat, anzahl, randlinks and
''' randoben. Each property reads and writes its own private field without validation or conversion.
''' Even querformat and anzahl are Single. A caller that treats them as a flag or a count must
''' compare or round them itself, since nothing here keeps them whole or within a range.
''' </summary>
Public Class ClassSeite
    Private i1, i2, i3, i4, i5, i6 As Single
    Private i7, i8, i9, i10 As Single

    Property breite() As Single
        Get
            Return i1
        End Get
        Set(ByVal value As Single)
            i1 = value
        End Set
    End Property

    Property höhe() As Single
        Get
            Return i2
        End Get
        Set(ByVal value As Single)
            i2 = value
        End Set
    End Property

    Property querformat() As Single
        Get
            Return i3
        End Get
        Set(ByVal value As Single)
            i3 = value
        End Set
    End Property

    Property anzahl() As Single
        Get
            Return i4
        End Get
        Set(ByVal value As Single)
            i4 = value
        End Set
    End Property

    Property randlinks() As Single
        Get
            Return i5
        End Get
        Set(ByVal value As Single)
            i5 = value
        End Set
    End Property

    Property randoben() As Single
        Get
            Return i6
        End Get
        Set(ByVal value As Single)
            i6 = value
        End Set
    End Property

End Class
