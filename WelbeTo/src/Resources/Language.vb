''' <summary>
''' The texts and queries of Main's menu (Main.MenuButtons.vb reads them as Resources.Language).
''' </summary>
Partial Friend Class Resources

    Friend Class Language

        Public Const InfoMsgMakeConfigBeforeUse As String = "Configure la conexión con la base de datos del Kit antes de usar esta opción."
        Public Const QuestExit As String = "¿Desea salir de la aplicación?"
        ''' <summary>Help address; {0} is the program's major and minor version, as 1_0.</summary>
        Public Const OptHelp As String = "https://api.portal.example/WelbeTo/Ayuda/{0}/"

        ''' <summary>The broker (CDDTAGR) of the declarations of the office {0} (CDDTBUR).</summary>
        Public Const dbCreateValueSheet As String = "SELECT DISTINCT CDDTAGR, CDDTBUR FROM DDT WHERE CDDTBUR = '{0}' AND CDDTAGR IS NOT NULL"
        Public Const dbSharedResources As String = dbCreateValueSheet

        Public Const InputAduanaTitle As String = "Aduana"
        Public Const InputAduanaField As String = "Código de aduana"
        Public Const InputAduanaRegex As String = "^\w{3}$"
        Public Const InputIddtTitle As String = "Declaración"
        Public Const InputIddtField As String = "Número IDDT"
        Public Const BackupFilter As String = "Backup|*.zip"

    End Class

End Class
