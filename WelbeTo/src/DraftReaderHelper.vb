''' <summary>
''' Names of the tables and columns of a declaration's DataSet (Database.GenerateDataSet) that a
''' downloaded shared declaration (SharedResources) is rewritten in, and the status a new local draft
''' takes.
''' </summary>
Public Module DraftReaderHelper

    Public Const ConstDataClass As String = "DDT"
    Public Const ConstDataItem As String = "ART"
    Public Const ConstObservationHeaderData As String = "CPL"
    Public Const ConstConfirmationData As String = "SRG"
    Public Const ConstObservationData As String = "DVD"
    Public Const ConstTaxSummaryData As String = "SBT"
    Public Const ConstAdditionalReferenceData As String = "DCN"
    Public Const ConstParticipationData As String = "TRC"
    Public Const ConstReferenceData As String = "BUL"
    Public Const ConstCustomValueDeterminationData As String = "CIB"
    Public Const ConstCustomValuesData As String = "DIB"
    Public Const ConstcITDCertificateofRegimeData As String = "CCM"
    Public Const ConstcITDDocumentsCoverData As String = "DCM"
    Public Const ConstPreviousDocumentsData As String = "TPR"
    Public Const ConstLiquidationData As String = "LIQ"
    Public Const ConstLiquidationMotiveData As String = "LIT"
    Public Const ConstLiquidationMotiveAskedData As String = "LQA"

    Public Const ConstMRNId As String = "IDDT"
    Public Const ConstMRNMaster As String = "IDDTEXT"
    Public Const ConstCDDTBUR As String = "CDDTBUR"
    Public Const ConstCDDTAGR As String = "CDDTAGR"
    Public Const ConstTEXT01 As String = "CDDTSTUSGG"
    Public Const ConstTEXT03 As String = "CDDTSTUDEV"
    Public Const ConstTEXT05 As String = "CDDTSTUBUL"
    Public Const ConstCDDTSEQ As String = "NDDTSEQ"
    Public Const ConstNMRLIQ As String = "ILIQ"
    Public Const ConstCDDTALT As String = "IBNF"
    Public Const ConstCDACLK As String = "ISRG"
    Public Const ConstNMRBDT As String = "IDVD"
    Public Const ConstDate2017 As String = "ICPL"
    Public Const ConstNMRREF As String = "IDCN"
    Public Const ConstCDDTCRT As String = "CARTETA"
    ''' <summary>The status of a draft being entered ("I"), as GenerateDataSet sets it on a copy.</summary>
    Public Const ConstDraftBroker As String = "I"

End Module
