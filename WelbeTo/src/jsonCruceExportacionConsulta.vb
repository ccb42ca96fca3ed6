''' <summary>
''' The export crossing of one declaration as the crossing service gives it: the declaration's state
''' (DDT), its re-engineering (DEO) and refund (BNF), and the lists of each tab. Every field is raw text.
''' </summary>
Public Class jsonCruceExportacionConsulta
    Public Property DDT As ExportationDDT
    Public Property DEO As ExportationDEO
    Public Property BNF As ExportationBNF
    Public Property DVD As List(Of ExportationDVD)
    Public Property BUL As ExportationBUL
    Public Property ART As List(Of ExportationART)
    Public Property CDE As List(Of ExportationCDE)
    Public Property MNC As List(Of ExportationMNC)
    Public Property TDE As List(Of ExportationTDE)
    Public Property JCU As ExportationJCU
    Public Property JLI As List(Of ExportationJLI)
    Public Property JCO As List(Of ExportationJCO)
End Class

Public Class ExportationDDT
    Public Property cddteta As String
    Public Property nddtimmioe As String
    Public Property lddtimmioe As String
    Public Property Ista As String
    Public Property cddtprd As String
    Public Property dddtoficia As String
    Public Property iddtrectif As String
    Public Property fpostoficializacion As String
    Public Property dddtpresen As String
    Public Property desccanal As String
    Public Property cddtramo As String
    Public Property cddtispaff As String
    Public Property cddtcumpli As String
    Public Property cddtprecum As String
    Public Property dddtprecum As String
    Public Property cddtciecum As String
    Public Property dddtcumpli As String
    Public Property cddtciepcu As String
    Public Property dddtcantra As String
    Public Property cddtrutrem As String
    Public Property cddtdevfob As String
    Public Property cddtpagore As String
    Public Property dddtbloqop As String
    Public Property dddtcruser As String
    Public Property cddteco As String
    Public Property cddtbloqop As String
    Public Property dddtpagrem As String
End Class

Public Class ExportationDEO
    Public Property ddeocre As String
End Class

Public Class ExportationBNF
    Public Property mbnf As String
End Class

Public Class ExportationDVD
    Public Property cdvddoc As String
    Public Property cdvdprspre As String
End Class

Public Class ExportationBUL
    Public Property qbulcancum As String
    Public Property qbulpescum As String
    Public Property qbulcanpcu As String
    Public Property qbulpespcu As String
End Class

Public Class ExportationART
    Public Property nartext As String
    Public Property narlreal As String
End Class

Public Class ExportationCDE
    Public Property ccdenumcls As String
    Public Property tcdeindpab As String
    Public Property qCdecancum As String
    Public Property qcdepescum As String
    Public Property lctdnumcls As String
End Class

Public Class ExportationMNC
    Public Property cmnccodmot As String
    Public Property lMsg As String
End Class

Public Class ExportationTDE
    Public Property ctitpfxtit As String
    Public Property ctitcrpzn1 As String
    Public Property ititdecper As String
    Public Property cdsoeta As String
    Public Property ddsodpodos As String
End Class

Public Class ExportationJCU
    Public Property djcuprecum As String
    Public Property djcudate As String
    Public Property njcucancum As String
    Public Property njcupescum As String
    Public Property njcucanpcu As String
    Public Property njcupespcu As String
    Public Property djcucantra As String
    Public Property cjcucumpli As String
    Public Property cjcuciecum As String
    Public Property cjcuprecum As String
    Public Property cjcuciepcu As String
    Public Property djcucumpli As String
    Public Property ljcuresol As String
    Public Property cjcurutrem As String
End Class

Public Class ExportationJLI
    Public Property njilext As String
    Public Property njilreal As String
End Class
