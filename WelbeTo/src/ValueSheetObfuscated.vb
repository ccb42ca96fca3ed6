' Stand-ins for the short obfuscated names that ValueSheet.Fields reads as strings (see NOTES.md):
' each returns its own name, never a guess at the hidden text.

Friend Class ci
    Friend Const gaa As String = "gaa"
    Friend Const gat As String = "gat"
    Friend Const gav As String = "gav"
    Friend Const hac As String = "hac"
End Class

Friend Class ck
    Friend Const fet As String = "fet"
End Class

Friend Class ct
    Friend Const cha As String = "cha"
    Friend Const chb As String = "chb"
End Class

Friend Class ch
    Friend Const fds As String = "fds"
End Class

Friend Class nu
    Friend Const faw As String = "faw"
End Class

Friend Class mh
    Friend Const cck As String = "cck"
    Friend Const cco As String = "cco"
End Class

Friend Class cy
    Friend Const cax As String = "cax"
    Friend Const cee As String = "cee"
    Friend Const cef As String = "cef"
    Friend Const ceg As String = "ceg"
    Friend Const ceh As String = "ceh"
    Friend Const cei As String = "cei"
    Friend Const cek As String = "cek"
    Friend Const cel As String = "cel"
    Friend Const cem As String = "cem"
    Friend Const cen As String = "cen"
    Friend Const ceo As String = "ceo"
    Friend Const cep As String = "cep"
    Friend Const ceq As String = "ceq"
    Friend Const cer As String = "cer"
    Friend Const cez As String = "cez"
    Friend Const cha As String = "cha"
    Friend Const chc As String = "chc"
    Friend Const chd As String = "chd"
    Friend Const chf As String = "chf"
    Friend Const chg As String = "chg"
    Friend Const chu As String = "chu"
    Friend Const cia As String = "cia"
    Friend Const cie As String = "cie"
    Friend Const gpa As String = "gpa"
    Friend Const gpb As String = "gpb"
    Friend Const gpc As String = "gpc"
    Friend Const icd As String = "icd"
    Friend Const icp As String = "icp"
End Class

Friend Class cci
    Friend Const gag As String = "gag"
    Friend Const gai As String = "gai"
    Friend Const gaj As String = "gaj"
    Friend Const gak As String = "gak"
    Friend Const gal As String = "gal"
    Friend Const gam As String = "gam"
    Friend Const gan As String = "gan"
    Friend Const gao As String = "gao"
    Friend Const gaq As String = "gaq"
End Class

Friend Class cxx
    Friend Const cce As String = "cce"
    Friend Const chf As String = "chf"
    Friend Const chg As String = "chg"
    Friend Const fbf As String = "fbf"
    Friend Const fxn As String = "fxn"
    Friend Const fxo As String = "fxo"
    Friend Const fxp As String = "fxp"
    Friend Const fxq As String = "fxq"
    Friend Const fxr As String = "fxr"
    Friend Const fxs As String = "fxs"
    Friend Const hak As String = "hak"
    Friend Const hal As String = "hal"
    Friend Const ham As String = "ham"
    Friend Const han As String = "han"
    Friend Const hao As String = "hao"
End Class

Friend Class aaa
    Friend Const hoo As String = "hoo"
    Friend Const hop As String = "hop"
End Class

Friend Class jsonResponseFDV
    Friend Const fdc As String = "fdc"
End Class

Friend Class su
    Friend Shared Function fsc() As String
        Return "fsc"
    End Function
End Class

Namespace Global.b
    ''' <summary>
    ''' A value and its display text for a bound combo box (ValueSheet.Fields binds with ValueMember aaa.hoo
    ''' and DisplayMember aaa.hop).
    ''' </summary>
    Public Class g(Of TValue, TText)
        Public Property hoo As TValue
        Public Property hop As TText
        Public Sub New(value As TValue, text As TText)
            hoo = value
            hop = text
        End Sub
        Public Overrides Function ToString() As String
            Return CStr(CObj(hop))
        End Function
    End Class
End Namespace
