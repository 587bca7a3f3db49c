''' <summary>Duplicating an article copies its wine child tables to the new code.</summary>
Public Class DuplicazioneTests

    ''' <summary>
    ''' The UPDATE has no WHERE clause, so every article row gets the telematic id T1, not only A1;
    ''' the new code must still come out blank (checked below).
    ''' </summary>
    Public Sub New()
        Prepara()
        Sql("INSERT INTO tabhhpren VALUES (@p0, 'A1', 'P2')", Ditta)
        Sql("INSERT INTO tabhhmetr VALUES (@p0, 'A1', 'M1')", Ditta)
        Sql("UPDATE artico SET ar_hhidtelematico = 'T1'")
    End Sub

    ''' <summary>
    ''' Builds one sorted, comma-joined list from the four child tables for an article. A variety
    ''' row joins its code and its percentage cut to an integer, so MER at 40 becomes MER40. Because
    ''' the four tables are merged into one list, a single string comparison covers all of them.
    ''' </summary>
    Private Function Righe(ByVal strCodart As String) As String
        Return NTSCStr(Valore("SELECT string_agg(r, ',' ORDER BY r) FROM (SELECT pe_codhhpe r FROM tabhhpren WHERE pe_codart = @p0 UNION ALL SELECT mt_codhhmt FROM tabhhmetr WHERE mt_codart = @p0 " &
                              "UNION ALL SELECT vr_codhhvr || vr_percentuale::int FROM tabhhvari WHERE vr_codart = @p0 UNION ALL SELECT pp_codhhpp FROM tabhhpapr WHERE pp_codart = @p0) t", strCodart))
    End Function

    <Fact>
    Public Sub LaCopiaHaLeStesseRigheFiglieEIdTelematicoVuoto()
        Using frm As FROMGARTI = FormArticolo("A1")
            Dim oCle As ArticleWineEditor = CType(frm.oCleArti, ArticleWineEditor)
            ' The copy must succeed with every option flag off; the child rows are still expected
            ' on A2.
            Assert.True(oCle.DuplicaArticolo("A2", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False))
            Assert.Equal("IT,M1,MER40,P1,P2,SAN60", Righe("A2"))
            ' A1 still has the same rows, so duplication copies them and does not move them.
            Assert.Equal("IT,M1,MER40,P1,P2,SAN60", Righe("A1"))
            ' Trimming makes a blank-padded id count as empty. The copy drops the telematic id
            ' while the source keeps it.
            Assert.Equal("", Valore("SELECT trim(ar_hhidtelematico) FROM artico WHERE ar_codart = 'A2'"))
            Assert.Equal("T1", Valore("SELECT ar_hhidtelematico FROM artico WHERE ar_codart = 'A1'"))
            ' The editor's in-memory row must carry the same update stamp that was written to the
            ' database.
            Assert.Equal(Valore("SELECT ar_ultagg FROM artico WHERE ar_codart = 'A2'"), oCle.dtrArtiRow("ar_ultagg"))
            ' The varieties grid's list is repointed to the new code, so no row may still refer to
            ' A1.
            Assert.All(frm.dcVarieta.List.Cast(Of DataRowView), Sub(r) Assert.Equal("A2", r("vr_codart")))
            Assert.Empty(CommonUtils.Messaggi)
        End Using
    End Sub

End Class
