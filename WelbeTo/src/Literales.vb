' Stand-in for the obfuscated string table Literales that IndividualLoad.DeleteSubitems reads its messages, SQL and the
' name of a stored procedure from (see NOTES.md): its text is hidden and not decoded, each member returns
' its own name, never a guess at the hidden text.
Friend Class Literales
    Friend Const gut As String = "gut"
    Friend Const hit As String = "hit"
    Friend Const hzv As String = "hzv"
    Friend Const iao As String = "iao"
    Friend Const jed As String = "jed"
    Friend Const jen As String = "jen"
    Friend Const jft As String = "jft"
    Friend Const jfu As String = "jfu"
    Friend Const jfv As String = "jfv"
    Friend Const jfw As String = "jfw"
    Friend Const jfx As String = "jfx"
    Friend Const jfy As String = "jfy"
    Friend Const jfz As String = "jfz"
    Friend Const jga As String = "jga"
    Friend Const jgb As String = "jgb"
    Friend Const jgc As String = "jgc"
    Friend Const jgd As String = "jgd"
    Friend Const jge As String = "jge"
    Friend Const jgf As String = "jgf"
    Friend Const jgg As String = "jgg"
    Friend Const jgh As String = "jgh"
    Friend Const jgi As String = "jgi"
    Friend Const jgj As String = "jgj"
    Friend Const jgk As String = "jgk"
End Class
