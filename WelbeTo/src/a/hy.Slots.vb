Namespace Global.a
Partial Friend Class hy

    ''' <summary>
    ''' Stands in for the missing part of the table: its blob and decoder are not in the files. Each
    ''' slot yields an opaque marker of its own number (hy#0359 …), never the hidden text; the
    ''' marker is kept in gsd, so later calls return it without gse.
    ''' </summary>
    Shared Sub New()
        gsd = New String(2716) {}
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

    ' Named in ValueSheet's parts (ValueSheet.State as A40.*, ValueSheet.Buttons unqualified).
    Public Shared Function gxf() As String
        Return If(gsd(129), gse(129))
    End Function

    Public Shared Function har() As String
        Return If(gsd(219), gse(219))
    End Function

    Public Shared Function iou() As String
        Return If(gsd(1262), gse(1262))
    End Function

    Public Shared Function kag() As String
        Return If(gsd(2236), gse(2236))
    End Function

    Public Shared Function kah() As String
        Return If(gsd(2237), gse(2237))
    End Function

    Public Shared Function kai() As String
        Return If(gsd(2238), gse(2238))
    End Function

    Public Shared Function kaj() As String
        Return If(gsd(2239), gse(2239))
    End Function

    Public Shared Function kak() As String
        Return If(gsd(2240), gse(2240))
    End Function

    Public Shared Function kal() As String
        Return If(gsd(2241), gse(2241))
    End Function

    Public Shared Function kam() As String
        Return If(gsd(2242), gse(2242))
    End Function

    Public Shared Function kan() As String
        Return If(gsd(2243), gse(2243))
    End Function

    Public Shared Function kao() As String
        Return If(gsd(2244), gse(2244))
    End Function

    Public Shared Function kap() As String
        Return If(gsd(2245), gse(2245))
    End Function

    Public Shared Function kaq() As String
        Return If(gsd(2246), gse(2246))
    End Function

    Public Shared Function kar() As String
        Return If(gsd(2247), gse(2247))
    End Function

    Public Shared Function kas() As String
        Return If(gsd(2248), gse(2248))
    End Function

    Public Shared Function kat() As String
        Return If(gsd(2249), gse(2249))
    End Function

    Public Shared Function kdb() As String
        Return If(gsd(2309), gse(2309))
    End Function

    Public Shared Function kga() As String
        Return If(gsd(2386), gse(2386))
    End Function

    Public Shared Function kiu() As String
        Return If(gsd(2458), gse(2458))
    End Function

    Public Shared Function koy() As String
        Return If(gsd(2618), gse(2618))
    End Function

    Public Shared Function kqi() As String
        Return If(gsd(2654), gse(2654))
    End Function

    Public Shared Function kqm() As String
        Return If(gsd(2658), gse(2658))
    End Function

    Public Shared Function kqz() As String
        Return If(gsd(2671), gse(2671))
    End Function

    Public Shared Function krv() As String
        Return If(gsd(2693), gse(2693))
    End Function

    Public Shared Function krw() As String
        Return If(gsd(2694), gse(2694))
    End Function

    Public Shared Function krx() As String
        Return If(gsd(2695), gse(2695))
    End Function

    Public Shared Function kry() As String
        Return If(gsd(2696), gse(2696))
    End Function

    Public Shared Function krz() As String
        Return If(gsd(2697), gse(2697))
    End Function

    Public Shared Function ksa() As String
        Return If(gsd(2698), gse(2698))
    End Function

    Public Shared Function ksb() As String
        Return If(gsd(2699), gse(2699))
    End Function

    Public Shared Function ksc() As String
        Return If(gsd(2700), gse(2700))
    End Function

    Public Shared Function ksd() As String
        Return If(gsd(2701), gse(2701))
    End Function

    Public Shared Function kse() As String
        Return If(gsd(2702), gse(2702))
    End Function

    Public Shared Function ksf() As String
        Return If(gsd(2703), gse(2703))
    End Function

    Public Shared Function ksg() As String
        Return If(gsd(2704), gse(2704))
    End Function

    Public Shared Function ksh() As String
        Return If(gsd(2705), gse(2705))
    End Function

    Public Shared Function ksi() As String
        Return If(gsd(2706), gse(2706))
    End Function

    Public Shared Function ksj() As String
        Return If(gsd(2707), gse(2707))
    End Function

    Public Shared Function ksk() As String
        Return If(gsd(2708), gse(2708))
    End Function

    Public Shared Function ksl() As String
        Return If(gsd(2709), gse(2709))
    End Function

    Public Shared Function ksm() As String
        Return If(gsd(2710), gse(2710))
    End Function

    Public Shared Function ksn() As String
        Return If(gsd(2711), gse(2711))
    End Function

    Public Shared Function kso() As String
        Return If(gsd(2712), gse(2712))
    End Function

    Public Shared Function ksp() As String
        Return If(gsd(2713), gse(2713))
    End Function

    Public Shared Function ksq() As String
        Return If(gsd(2714), gse(2714))
    End Function

    Public Shared Function ksr() As String
        Return If(gsd(2715), gse(2715))
    End Function

    Public Shared Function kss() As String
        Return If(gsd(2716), gse(2716))
    End Function

End Class
End Namespace
