Namespace Global.a
Partial Friend Class hy

    ''' <summary>
    ''' Stands in for the missing part of the table: its blob and decoder are not in the files. Each
    ''' slot yields an opaque marker of its own number (hy#0359 …), never the hidden text; the
    ''' marker is kept in gsd, so later calls return it without gse.
    ''' </summary>
    Shared Sub New()
        gsd = New String(1320) {}
    End Sub

    Friend Shared Function gse(slot As Integer, Optional start As Integer = 0, Optional length As Integer = 0) As String
        gsd(slot) = String.Format("hy#{0:0000}", slot)
        Return gsd(slot)
    End Function

    ' The accessors below are named in the files but not written there; their slot follows from
    ' the name as in the part above (hgb is 359, htv is 717). Their blob positions are unknown.
    Public Shared Function gui() As String
        Return If(gsd(54), gse(54))
    End Function

    Public Shared Function gut() As String
        Return If(gsd(65), gse(65))
    End Function

    Public Shared Function guz() As String
        Return If(gsd(71), gse(71))
    End Function

    Public Shared Function htw() As String
        Return If(gsd(718), gse(718))
    End Function

    Public Shared Function htx() As String
        Return If(gsd(719), gse(719))
    End Function

    Public Shared Function hty() As String
        Return If(gsd(720), gse(720))
    End Function

    Public Shared Function htz() As String
        Return If(gsd(721), gse(721))
    End Function

    Public Shared Function hua() As String
        Return If(gsd(722), gse(722))
    End Function

    Public Shared Function hub() As String
        Return If(gsd(723), gse(723))
    End Function

    Public Shared Function huc() As String
        Return If(gsd(724), gse(724))
    End Function

    Public Shared Function hud() As String
        Return If(gsd(725), gse(725))
    End Function

    Public Shared Function hue() As String
        Return If(gsd(726), gse(726))
    End Function

    Public Shared Function huf() As String
        Return If(gsd(727), gse(727))
    End Function

    Public Shared Function hug() As String
        Return If(gsd(728), gse(728))
    End Function

    Public Shared Function huh() As String
        Return If(gsd(729), gse(729))
    End Function

    Public Shared Function hui() As String
        Return If(gsd(730), gse(730))
    End Function

    Public Shared Function huj() As String
        Return If(gsd(731), gse(731))
    End Function

    Public Shared Function huk() As String
        Return If(gsd(732), gse(732))
    End Function

    Public Shared Function hul() As String
        Return If(gsd(733), gse(733))
    End Function

    Public Shared Function hum() As String
        Return If(gsd(734), gse(734))
    End Function

    Public Shared Function hun() As String
        Return If(gsd(735), gse(735))
    End Function

    Public Shared Function huo() As String
        Return If(gsd(736), gse(736))
    End Function

    Public Shared Function hup() As String
        Return If(gsd(737), gse(737))
    End Function

    Public Shared Function huq() As String
        Return If(gsd(738), gse(738))
    End Function

    Public Shared Function hur() As String
        Return If(gsd(739), gse(739))
    End Function

    Public Shared Function hus() As String
        Return If(gsd(740), gse(740))
    End Function

    Public Shared Function ira() As String
        Return If(gsd(1320), gse(1320))
    End Function

End Class
End Namespace
