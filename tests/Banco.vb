Imports Npgsql

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test bench: the database emptied and filled with the rows a test needs, and the article form built as
''' the example builds it (messages kept, not shown as dialogs).
''' </summary>
Public Module Banco

    Public Const Ditta As String = "D"

    Public Sub Sql(ByVal strQuery As String, ByVal ParamArray valori() As Object)
        Using conn As New NpgsqlConnection(Environment.GetEnvironmentVariable("SYTAVAN_DB"))
            conn.Open()
            Using cmd As New NpgsqlCommand(strQuery, conn)
                For i As Integer = 0 To valori.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, If(valori(i), DBNull.Value))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Function Valore(ByVal strQuery As String, ByVal ParamArray valori() As Object) As Object
        Using conn As New NpgsqlConnection(Environment.GetEnvironmentVariable("SYTAVAN_DB"))
            conn.Open()
            Using cmd As New NpgsqlCommand(strQuery, conn)
                For i As Integer = 0 To valori.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, valori(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Empties every table and loads the lookup rows and the article A1 (category 01, DOP/IGP, colour, two varieties, a practice, a country).</summary>
    Public Sub Prepara()
        Sql("DO $$ DECLARE t text; BEGIN FOR t IN SELECT tablename FROM pg_tables WHERE schemaname = 'public' LOOP EXECUTE 'TRUNCATE ' || t; END LOOP; END $$")
        For Each r As String() In {
                ({"hhct", "01", "Vino"}), ({"hhct", "20", "Spumante"}), ({"hhct", "05", "Mosto"}),
                ({"hhco", "R", "Rosso"}), ({"hhcl", "D", "DOP"}), ({"hhpr", "01", "Italia"}), ({"hhtz", "11", "Brut"}),
                ({"hhdi", "D0000000R0000A", "Chianti"}), ({"hhvr", "SAN", "Sangiovese"}), ({"hhvr", "MER", "Merlot"}),
                ({"hhpe", "P1", "Pratica uno"}), ({"hhpe", "P2", "Pratica due"}), ({"hhmt", "M1", "Menzione uno"})}
            Sql("INSERT INTO tab" & r(0) & " (codditt, tb_cod" & r(0) & ", tb_des" & r(0) & ") VALUES (@p0, @p1, @p2)", Ditta, r(1), r(2))
        Next
        Sql("UPDATE tabhhct SET tb_unmis = CASE tb_codhhct WHEN '05' THEN 'KG' ELSE 'L' END")
        Sql("INSERT INTO tabhhvi (codditt, tb_codhhvi, tb_deshhvi) VALUES (@p0, 5, 'Vitigno cinque')", Ditta)
        Sql("INSERT INTO tabhhcn (codditt, tb_codhhcn, tb_deshhcn) VALUES (@p0, 3, 'Pallet')", Ditta)
        Sql("INSERT INTO artico (codditt, ar_codart, ar_descr, ar_unmis, ar_hhcodcategoria, ar_hhcoddopigp, ar_hhcodcolore, ar_hhcodviti, ar_hhgradalc, ar_hhannata) VALUES (@p0, 'A1', 'Chianti 0.75', 'L', '01', 'D0000000R0000A', 'R', 5, 12.5, 5)", Ditta)
        Sql("INSERT INTO tabhhvari VALUES (@p0, 'A1', 'SAN', 60), (@p0, 'A1', 'MER', 40)", Ditta)
        Sql("INSERT INTO tabhhpren VALUES (@p0, 'A1', 'P1')", Ditta)
        Sql("INSERT INTO tabhhpapr VALUES (@p0, 'A1', 'IT')", Ditta)
    End Sub

    ''' <summary>The form as the example builds it: menu and application objects, entity with its store, form.</summary>
    Public Function NuovoForm() As FROMGARTI
        CommonUtils.MostraDialoghi = False
        CommonUtils.Messaggi.Clear()
        Dim oMenu As New CLE__MENU(New CLE__APP)
        Dim oCleArti As New ArticleWineEditor
        oCleArti.Init(oMenu, New WineArticleStore)
        Dim frm As New FROMGARTI
        frm.Init(oMenu, oCleArti, Ditta)
        Return frm
    End Function

    ''' <summary>The form shown (under Xvfb it is not activated: the licence check is not passed), the article open on the 15Gradi tab.</summary>
    Public Function FormArticolo(ByVal strCodart As String) As FROMGARTI
        Dim frm As FROMGARTI = NuovoForm()
        frm.Show()
        Assert.True(frm.ApriArticolo(strCodart))
        frm.tsArti.SelectedTab = frm.SolnonexTabPage15Gradi
        Return frm
    End Function

End Module

''' <summary>Base of the tests on the article form: the database prepared, each form disposed when replaced and at the end.</summary>
Public MustInherit Class TestSulForm
    Implements IDisposable

    Protected frm As FROMGARTI

    Protected Sub New()
        Prepara()
    End Sub

    ''' <summary>The article open on a new form (FormArticolo), in place of the one before.</summary>
    Protected Function Apri(ByVal strCodart As String) As FROMGARTI
        If frm IsNot Nothing Then frm.Dispose()
        frm = FormArticolo(strCodart)
        Return frm
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If frm IsNot Nothing Then frm.Dispose()
    End Sub

End Class
