''' <summary>
''' The states of an LNA request (the Estado column, SubItems(7)) and what each lets the user do
''' with a checked row.
''' </summary>
Partial Class PresentLNA

    Friend Const LNA_REGISTRADA As String = "REGISTRADA"
    Friend Const LNA_RECHAZADA As String = "RECHAZADA"
    Friend Const LNA_DETENIDA As String = "DETENIDA"

    ''' <summary>A rejected request: none of the checked rows may then be sent or deleted.</summary>
    Private Function lvItemRejectedCheck(item As ListViewItem) As Boolean
        Return LNA_RECHAZADA.Equals(item.SubItems(7).Text)
    End Function

    ''' <summary>Only a registered request, not yet sent, is sent to AFIP.</summary>
    Private Function lvItemSignedCheck(item As ListViewItem) As Boolean
        Return LNA_REGISTRADA.Equals(item.SubItems(7).Text)
    End Function

    ''' <summary>A request already stopped is not stopped again.</summary>
    Private Function lvItemStoppedCheck(item As ListViewItem) As Boolean
        Return Not LNA_DETENIDA.Equals(item.SubItems(7).Text)
    End Function

End Class
