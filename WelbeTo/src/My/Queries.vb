Namespace My

    ''' <summary>
    ''' The SQL of the deposit passage (Passage) on the SIM tables, filled with String.Format.
    ''' </summary>
    Friend Module Queries

        ''' <summary>{0} the broker's CUIT, {1} the customs office: its declarations.</summary>
        Public Const DDT_AllForBUR_And_TRans_FROM_DDT As String = "SELECT * FROM [DDT] WHERE [CDDTAGR]='{0}' AND [CDDTBUR]='{1}' ORDER BY [IDDT]"
        ''' <summary>{0} the broker's CUIT, {1} office, {2} the declaration.</summary>
        Public Const DDT_For_BUR_CUIT_IDDT As String = "SELECT * FROM [DDT] WHERE [CDDTAGR]='{0}' AND [CDDTBUR]='{1}' AND [IDDT]='{2}'"
        ''' <summary>{0} the operation date, {1} the status: its product codes in force.</summary>
        Public Const GENS_ProducIds_CODDSTDDT As String = "SELECT * FROM [GEN] WHERE [ISTA]='{1}' AND ([DGENEFF] IS NULL OR [DGENEFF]<='{0}') AND ([DGENFIN] IS NULL OR [DGENFIN]>='{0}')"
        ''' <summary>{0} the new declaration, {1} its status, {2} its number, {3} its product, {4} the one copied.</summary>
        Public Const DDT_InsertDDT As String = "INSERT INTO [DDT] SELECT IDDTEXT, '{0}', '{1}', ILIQ, IDSO, IDAL, IRVI, ITIT, IDVD, ICPL, IBNF, CDDTEXE, CDDTBUR, CDDTTYPDEC, '{2}', CDDTLTECLE, '{3}', CDDTAGR, CDDTSTUDEV, CDDTSTUSGG, CDDTSTUBUL, CDDTETA, CDDTIMPEXP, CDDTCIRVIS, CDDTRAMO, CDDTPFXTIT, CDDTCRPZN1, CDDTCRPZN2, CDDTCRPZN3, CDDTISPAFF, CDDTBURDST, CDDTPAIDST, IDDTRECTIF, NDDTNUMCVT, CDDTMOT, LDDTNOMFOD, NDDTIMMIOE, LDDTNOMIOE, CDDTDEVASS, CDDTDEVFLE, CDDTDEVFOB, CDDTMOTREL, QDDTREGSUS, QDDTPROVEN, QDDTPROEMB, QDDTDPL, QDDTPDSBRT, QDDTBULTOS, MDDTASS, MDDTFLE, MDDTFOB, MDDTSEN, MDDTBASIMP, MDDTIMPDEV, CDDTDSTREM, CDDTTRANSP, CDDTMDETRN, CDDTMRQNUM, CDDTPAYTRN, NDDTIMMTRN, CDDTBANINT, CDDTINCOTE, CDDTDEP, CDDTCRUSER, CDDTFACPAG, CDDTPRECUM, CDDTCUMPLI, CDDTECO, CDDTPAGORE, CDDTEPL, DDDTDJV, DDDTOFICIA, DDDTPRESEN, DDDTBAE, DDDTPAGREM, DDDTARVTRN, DDDTAVIEMB, DDDTANULAT, DDDTBLOQUE, DDDTCANCEL, DDDTRECTIF, DDDTCUMPLI, DDDTSALIDA, DDDTEMBARQ, DDDTULTDUP, DDDTVENEMB, CDDTIVA, CDDTFRAC, IEXT, LDDTTXT, CDDTCIRCAR, CDDTFALSOB, CDDTFRAAFE, CDDTREGLA, ROTDDT, CDDTDWB, DDDTDWB, CDDTPAGDWB, CDDTGEN, CDDTKITID, CDDTORG, CDDTTIN, CDDTETAAUX FROM [DDT] WHERE [IDDT]='{4}'"
        ''' <summary>Copies of the declaration's rows: {0} the new declaration, {1} the one copied.</summary>
        Public Const COPY_MOVIMIENTOS_DDT As String = "INSERT INTO [MOVIMIENTOS] ([IDDT], [NLIN], [LTXT]) SELECT '{0}', [NLIN], [LTXT] FROM [MOVIMIENTOS] WHERE [IDDT]='{1}'"
        Public Const COPY_LINEAS_DDT As String = "INSERT INTO [LINEAS_DDT] ([IDDT], [NLIN], [LTXT]) SELECT '{0}', [NLIN], [LTXT] FROM [LINEAS_DDT] WHERE [IDDT]='{1}'"
        Public Const COPY_ENVASES_DDT As String = "INSERT INTO [ENVASES] ([IDDT], [NLIN], [LTXT]) SELECT '{0}', [NLIN], [LTXT] FROM [ENVASES] WHERE [IDDT]='{1}'"
        Public Const COPY_T2S_DDT As String = "INSERT INTO [T2S] ([IDDT], [NLIN], [LTXT]) SELECT '{0}', [NLIN], [LTXT] FROM [T2S] WHERE [IDDT]='{1}'"
        Public Const COPY_T1S_DDT As String = "INSERT INTO [T1S] ([IDDT], [NLIN], [LTXT]) SELECT '{0}', [NLIN], [LTXT] FROM [T1S] WHERE [IDDT]='{1}'"
        Public Const SellosToDDT_Copy As String = "INSERT INTO [SellosToDDT] ([IDDT], [NLIN], [LTXT]) SELECT '{0}', [NLIN], [LTXT] FROM [SellosToDDT] WHERE [IDDT]='{1}'"
        ''' <summary>{0} the operation date, {1} the status: the status in force.</summary>
        Public Const STAs_Id_CSTACANDSO_For_Date_ISTA As String = "SELECT * FROM [STA] WHERE [ISTA]='{1}' AND ([DSTAEFF] IS NULL OR [DSTAEFF]<='{0}') AND ([DSTAFIN] IS NULL OR [DSTAFIN]>='{0}')"
        ''' <summary>{0} the declaration copied: its weighing notes keep their zone as the previous one.</summary>
        Public Const STAs_IN_Pesaje_COPY_ZONES As String = "UPDATE [PESAJE] SET [CPESZONAANT]=[CPESZONA] WHERE [IDDT]='{0}'"
        ''' <summary>{0} the new declaration, {1} the one copied: its weighing notes move to the new one.</summary>
        Public Const STAs_IN_Pesaje_UPDATE_ZONES As String = "UPDATE [PESAJE] SET [IDDT]='{0}' WHERE [IDDT]='{1}'"

    End Module

End Namespace
