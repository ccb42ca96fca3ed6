' Stand-in for the obfuscated string table FIn.rIn that ShowUploadResource reads its captions and control
' names from. Its text is hidden and not decoded: each member returns its own name (see NOTES.md).
Namespace Global.FIn

    Public NotInheritable Class rIn
        Public Shared ReadOnly Property ITCVBn As String = NameOf(ITCVBn)
        Public Shared ReadOnly Property ITCVVF As String = NameOf(ITCVVF)
        Public Shared ReadOnly Property ITCVVG As String = NameOf(ITCVVG)
        Public Shared ReadOnly Property ITCVvT As String = NameOf(ITCVvT)
        Public Shared ReadOnly Property IUfkv As String = NameOf(IUfkv)
        Public Shared ReadOnly Property IXYkd As String = NameOf(IXYkd)
        Public Shared ReadOnly Property IZzaZ As String = NameOf(IZzaZ)
        Public Shared ReadOnly Property IZzcE As String = NameOf(IZzcE)
        Public Shared ReadOnly Property IZzcO As String = NameOf(IZzcO)
        Public Shared ReadOnly Property IZzdH As String = NameOf(IZzdH)
        Public Shared ReadOnly Property IZzdT As String = NameOf(IZzdT)
        Public Shared ReadOnly Property IZzdU As String = NameOf(IZzdU)
        Public Shared ReadOnly Property JII As String = NameOf(JII)
        Public Shared ReadOnly Property JaJH As String = NameOf(JaJH)
        Public Shared ReadOnly Property JaevP As String = NameOf(JaevP)
        Public Shared ReadOnly Property Jaio As String = NameOf(Jaio)
        Public Shared ReadOnly Property JboO As String = NameOf(JboO)
        Public Shared ReadOnly Property JboP As String = NameOf(JboP)
        Public Shared ReadOnly Property JbpD As String = NameOf(JbpD)
        Public Shared ReadOnly Property JbpU As String = NameOf(JbpU)
        Public Shared ReadOnly Property JbpV As String = NameOf(JbpV)
        Public Shared ReadOnly Property JbpW As String = NameOf(JbpW)
        Public Shared ReadOnly Property JbpX As String = NameOf(JbpX)
        Public Shared ReadOnly Property JbpY As String = NameOf(JbpY)
        Public Shared ReadOnly Property JbpZ As String = NameOf(JbpZ)
        Public Shared ReadOnly Property JbqA As String = NameOf(JbqA)
        Public Shared ReadOnly Property JbqB As String = NameOf(JbqB)
        Public Shared ReadOnly Property JbqC As String = NameOf(JbqC)
        Public Shared ReadOnly Property MnP As String = NameOf(MnP)
        Public Shared ReadOnly Property yIn As String = NameOf(yIn)
    End Class

End Namespace
