''' <summary>
''' Maps message codes to text and formats that text with arguments. The dictionary is built lazily
''' on the first ReturnMessage call, under a double-checked SyncLock so that concurrent first calls
''' build it only once, and is then shared by every caller for the life of the process. Both keys
''' and texts come from a.hy calls inside GetDictionary. An unknown code is handed back unchanged
''' instead of raising an error.
''' </summary>
Public Class MessagesCodes
    ''' <summary>
    ''' Stays Nothing until the first ReturnMessage call; if GetDictionary throws, it stays Nothing
    ''' and the next call tries to build it again.
    ''' </summary>
    Shared _dictionaryMessages As Dictionary(Of String, String)
    ''' <summary>
    ''' Private shared lock used only to serialize construction of _dictionaryMessages.
    ''' </summary>
    Shared lockObject As New Object()
    Public Shared Function ReturnMessage(cod As String, ParamArray args() As Object) As String
        If _dictionaryMessages Is Nothing Then
            SyncLock lockObject
                ' Second check inside the lock: a thread that waited while another built the
                ' dictionary finds it already set and does not rebuild it.
                If _dictionaryMessages Is Nothing Then
                    _dictionaryMessages = GetDictionary()
                End If
            End SyncLock

        End If

        ' ContainsKey throws ArgumentNullException when cod is Nothing, because Dictionary keys
        ' cannot be null.
        If _dictionaryMessages.ContainsKey(cod) Then
            ' String.Format fills {0}, {1} and so on from args, e.g. a text "Item {0} of {1}" with
            ' args 3, 5 gives "Item 3 of 5"; a placeholder beyond args.Length throws
            ' FormatException.
            Return String.Format(_dictionaryMessages(cod), args)
        Else
            ' Unknown codes come back unchanged and args are ignored, so a missing entry shows the
            ' raw code instead of failing.
            Return cod
        End If
    End Function

    ''' <summary>
    ''' Each pair in the From initializer is added with Add, so two a.hy calls returning the same
    ''' key throw ArgumentException while the dictionary is built, and that first ReturnMessage call
    ''' throws with it.
    ''' </summary>
    Private Shared Function GetDictionary() As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {
            {a.hy.hir(), a.hy.his()}, {a.hy.hit(), a.hy.hiu()}, {a.hy.hiv(), a.hy.hiw()}, {a.hy.hix(), a.hy.hiy()}, {a.hy.hiz(), a.hy.hja()},
            {a.hy.hjb(), a.hy.hjc()}, {a.hy.hjd(), a.hy.hje()}, {a.hy.hjf(), a.hy.hjg()}, {a.hy.hjh(), a.hy.hji()}, {a.hy.hjj(), a.hy.hjk()},
            {a.hy.hjl(), a.hy.hjm()}, {a.hy.hjn(), a.hy.hjo()}, {a.hy.hjp(), a.hy.hjq()}, {a.hy.hjr(), a.hy.hjs()}, {a.hy.hjt(), a.hy.hju()},
            {a.hy.hjv(), a.hy.hjw()}, {a.hy.hjx(), a.hy.hjy()}, {a.hy.hjz(), a.hy.hka()}, {a.hy.hkb(), a.hy.hkc()}, {a.hy.hkd(), a.hy.hke()},
            {a.hy.hkf(), a.hy.hkg()}, {a.hy.hkh(), a.hy.hki()}, {a.hy.hkj(), a.hy.hkk()}, {a.hy.hkl(), a.hy.hkm()}, {a.hy.hkn(), a.hy.hko()},
            {a.hy.hkp(), a.hy.hkq()}, {a.hy.hkr(), a.hy.hks()}, {a.hy.hkt(), a.hy.hku()}, {a.hy.hkv(), a.hy.hkw()}, {a.hy.hkx(), a.hy.hky()},
            {a.hy.hkz(), a.hy.hla()}, {a.hy.hlb(), a.hy.hlc()}, {a.hy.hld(), a.hy.hle()}, {a.hy.hlf(), a.hy.hlg()}, {a.hy.hlh(), a.hy.hli()},
            {a.hy.hlj(), a.hy.hlk()}, {a.hy.hll(), a.hy.hlm()}, {a.hy.hln(), a.hy.hlo()}, {a.hy.hlp(), a.hy.hlq()}, {a.hy.hlr(), a.hy.hls()},
            {a.hy.hlt(), a.hy.hlu()}, {a.hy.hlv(), a.hy.hlw()}, {a.hy.hlx(), a.hy.hly()}, {a.hy.hlz(), a.hy.hma()}, {a.hy.hmb(), a.hy.hmc()},
            {a.hy.hmd(), a.hy.hme()}, {a.hy.hmf(), a.hy.hmg()}, {a.hy.hmh(), a.hy.hmi()}, {a.hy.hmj(), a.hy.hmk()}, {a.hy.hml(), a.hy.hmm()},
            {a.hy.hmn(), a.hy.hmo()}, {a.hy.hmp(), a.hy.hmq()}, {a.hy.hmr(), a.hy.hms()}, {a.hy.hmt(), a.hy.hmu()}, {a.hy.hmv(), a.hy.hmw()},
            {a.hy.hmx(), a.hy.hmy()}, {a.hy.hht(), a.hy.hmz()}, {a.hy.hhu(), a.hy.hna()}, {a.hy.hhv(), a.hy.hnb()}, {a.hy.hhw(), a.hy.hnc()},
            {a.hy.hhz(), a.hy.hnd()}, {a.hy.hne(), a.hy.hnf()}, {a.hy.hng(), a.hy.hnh()}, {a.hy.hni(), a.hy.hnj()}, {a.hy.hnk(), a.hy.hnl()},
            {a.hy.hnm(), a.hy.hnn()}, {a.hy.hno(), a.hy.hnp()}, {a.hy.hnq(), a.hy.hnr()}, {a.hy.hns(), a.hy.hnt()}, {a.hy.hnu(), a.hy.hnv()},
            {a.hy.hnw(), a.hy.hnx()}, {a.hy.hny(), a.hy.hnz()}, {a.hy.hib(), a.hy.hoa()}, {a.hy.hob(), a.hy.hoc()}, {a.hy.hod(), a.hy.hoe()},
            {a.hy.hof(), a.hy.hog()}, {a.hy.hoh(), a.hy.hoi()}, {a.hy.hoj(), a.hy.hok()}, {a.hy.hol(), a.hy.hom()}, {a.hy.hon(), a.hy.hoo()},
            {a.hy.hop(), a.hy.hoq()}, {a.hy.hor(), a.hy.hos()}, {a.hy.gui(), a.hy.hot()}, {a.hy.hou(), a.hy.hov()}, {a.hy.how(), a.hy.hox()},
            {a.hy.hoy(), a.hy.hoz()}, {a.hy.hpa(), a.hy.hpb()}, {a.hy.hpc(), a.hy.hpd()}, {a.hy.hpe(), a.hy.hpf()}, {a.hy.hpg(), a.hy.hph()},
            {a.hy.hpi(), a.hy.hpj()}, {a.hy.hpk(), a.hy.hpl()}, {a.hy.hpm(), a.hy.hpn()}, {a.hy.hpo(), a.hy.hpp()}, {a.hy.hpq(), a.hy.hpr()},
            {a.hy.hps(), a.hy.hpt()}, {a.hy.hpu(), a.hy.hpv()}, {a.hy.hpw(), a.hy.hpx()}, {a.hy.hpy(), a.hy.hpz()}, {a.hy.hqa(), a.hy.hqb()},
            {a.hy.hqc(), a.hy.hqd()}, {a.hy.hqe(), a.hy.hqf()}, {a.hy.hqg(), a.hy.hqh()}, {a.hy.hqi(), a.hy.hqj()}, {a.hy.hqk(), a.hy.hql()},
            {a.hy.hqm(), a.hy.hqn()}, {a.hy.hqo(), a.hy.hqp()}, {a.hy.hhy(), a.hy.hqq()}, {a.hy.hqr(), a.hy.hqs()}, {a.hy.hqt(), a.hy.hqu()},
            {a.hy.hqv(), a.hy.hqw()}, {a.hy.hqx(), a.hy.hqy()}, {a.hy.hqz(), a.hy.hra()}, {a.hy.hrb(), a.hy.hrc()}, {a.hy.hrd(), a.hy.hre()},
            {a.hy.hrf(), a.hy.hrg()}, {a.hy.hrh(), a.hy.hri()}, {a.hy.hrj(), a.hy.hrk()}, {a.hy.hrl(), a.hy.hrm()}, {a.hy.hrn(), a.hy.hro()},
            {a.hy.hrp(), a.hy.hrq()}, {a.hy.hrr(), a.hy.hrs()}, {a.hy.hrt(), a.hy.hru()}, {a.hy.hrv(), a.hy.hrw()}, {a.hy.hrx(), a.hy.hry()},
            {a.hy.hrz(), a.hy.hsa()}, {a.hy.hsb(), a.hy.hsc()}, {a.hy.hsd(), a.hy.hse()}, {a.hy.hsf(), a.hy.hsg()}, {a.hy.hsh(), a.hy.hsi()},
            {a.hy.hsj(), a.hy.hsk()}, {a.hy.hsl(), a.hy.hsm()}, {a.hy.hsn(), a.hy.hso()}, {a.hy.hsp(), a.hy.hsq()}, {a.hy.hsr(), a.hy.hss()},
            {a.hy.hst(), a.hy.hsu()}, {a.hy.hsv(), a.hy.hsw()}, {a.hy.hsx(), a.hy.hsy()}, {a.hy.hsz(), a.hy.hta()}, {a.hy.htb(), a.hy.htc()},
            {a.hy.htd(), a.hy.hte()}, {a.hy.htf(), a.hy.htg()}, {a.hy.hth(), a.hy.hti()}, {a.hy.htj(), a.hy.htk()}, {a.hy.htl(), a.hy.htm()},
            {a.hy.htn(), a.hy.hto()}, {a.hy.htp(), a.hy.htq()}, {a.hy.htr(), a.hy.hts()}, {a.hy.htt(), a.hy.htu()}, {a.hy.htv(), a.hy.htw()},
            {a.hy.htx(), a.hy.hty()}, {a.hy.htz(), a.hy.hua()}, {a.hy.hub(), a.hy.huc()}, {a.hy.hud(), a.hy.hue()}, {a.hy.huf(), a.hy.hug()},
            {a.hy.huh(), a.hy.hui()}, {a.hy.huj(), a.hy.huk()}, {a.hy.hul(), a.hy.hum()}, {a.hy.hun(), a.hy.huo()}, {a.hy.hup(), a.hy.huq()}
        }
    End Function

End Class
