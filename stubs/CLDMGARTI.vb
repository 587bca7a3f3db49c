' Stand-in for the ERP host's article data layer (the host is not rebuilt). Its SQL Server database is replaced
' by PostgreSQL through Npgsql; the two SQL Server forms of the given SQL (SELECT TOP n, DELETE without FROM)
' are adapted before they run. New SQL takes its values as parameters.
Imports System.Data.Common
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Npgsql

Namespace SytaVan

    Public Class CLDMGARTI

        Public oApp As CLE__APP
        Private trCorrente As DbTransaction

        Public Overridable Sub Init(ByVal App As CLE__APP)
            oApp = App
        End Sub

        ''' <summary>Adapts SELECT TOP n ... to ... LIMIT n and DELETE table to DELETE FROM table.</summary>
        Protected Shared Function AdattaSQL(ByVal strQuery As String) As String
            Dim m As Match = Regex.Match(strQuery, "^\s*SELECT\s+TOP\s+(\d+)\s+(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If m.Success Then strQuery = "SELECT " & m.Groups(2).Value & " LIMIT " & m.Groups(1).Value
            Return Regex.Replace(strQuery, "^\s*DELETE\s+(?!FROM\b)", "DELETE FROM ", RegexOptions.IgnoreCase)
        End Function

        Public Function ApriDB() As DbConnection
            Dim conn As New NpgsqlConnection(oApp.strConnessione)
            conn.Open()
            Return conn
        End Function

        Public ReadOnly Property IsInTrans As Boolean
            Get
                Return trCorrente IsNot Nothing
            End Get
        End Property

        Public Sub ApriTrans(ByVal connection As DbConnection)
            trCorrente = connection.BeginTransaction()
        End Sub

        Public Sub ChiudiTrans()
            trCorrente.Commit()
            trCorrente = Nothing
        End Sub

        Public Sub AnnullaTrans()
            trCorrente.Rollback()
            trCorrente = Nothing
        End Sub

        ''' <summary>A command on the given connection, else on the transaction's, else on a new one (bNuova tells).</summary>
        Private Function Comando(ByVal strQuery As String, ByVal connection As DbConnection, ByRef bNuova As Boolean, ByVal ParamArray valori() As Object) As DbCommand
            bNuova = connection Is Nothing AndAlso Not IsInTrans
            If connection Is Nothing Then connection = If(IsInTrans, trCorrente.Connection, ApriDB())
            Dim cmd As DbCommand = connection.CreateCommand()
            cmd.CommandText = AdattaSQL(strQuery)
            If IsInTrans AndAlso trCorrente.Connection Is connection Then cmd.Transaction = trCorrente
            For i As Integer = 0 To valori.Length - 1
                Dim p As DbParameter = cmd.CreateParameter()
                p.ParameterName = "@p" & i
                p.Value = If(valori(i), DBNull.Value)
                cmd.Parameters.Add(p)
            Next
            Return cmd
        End Function

        ''' <summary>Runs a statement; -1 when it fails (the error is shown).</summary>
        Public Function Execute(ByVal strQuery As String, Optional ByVal connection As DbConnection = Nothing) As Integer
            Return EseguiParam(strQuery, connection)
        End Function

        Protected Function EseguiParam(ByVal strQuery As String, ByVal connection As DbConnection, ByVal ParamArray valori() As Object) As Integer
            Dim bNuova As Boolean
            Dim cmd As DbCommand = Nothing
            Try
                cmd = Comando(strQuery, connection, bNuova, valori)
                Return cmd.ExecuteNonQuery()
            Catch ex As Exception
                GestErr(ex, Me, strQuery)
                Return -1
            Finally
                If bNuova AndAlso cmd IsNot Nothing Then cmd.Connection.Close()
            End Try
        End Function

        Protected Function Riempi(ByVal strQuery As String, ByVal connection As DbConnection, ByVal dt As DataTable, ByVal ParamArray valori() As Object) As DataTable
            Dim bNuova As Boolean
            Dim cmd As DbCommand = Comando(strQuery, connection, bNuova, valori)
            Try
                Dim da As DbDataAdapter = NpgsqlFactory.Instance.CreateDataAdapter()
                da.SelectCommand = cmd
                da.Fill(dt)
            Finally
                If bNuova Then cmd.Connection.Close()
            End Try
            Return dt
        End Function

        Public Function OpenRecordset(ByVal strQuery As String, ByVal connection As DbConnection) As DataTable
            Return Riempi(strQuery, connection, New DataTable)
        End Function

        ''' <summary>Loads the rows into the table tablename of ds (a new DataSet when ds is Nothing) and returns that DataSet.</summary>
        Public Function OpenRecordset(ByVal strQuery As String, ByVal connection As DbConnection, ByVal tablename As String, Optional ByVal ds As DataSet = Nothing) As DataSet
            If ds Is Nothing Then ds = New DataSet
            If Not ds.Tables.Contains(tablename) Then ds.Tables.Add(tablename)
            Riempi(strQuery, connection, ds.Tables(tablename))
            Return ds
        End Function

        Public Function OpenRecordset(ByVal strQuery As String, ByVal tipoDb As DBTIPO, ByVal tablename As String, ByVal ds As DataSet) As DataSet
            Return OpenRecordset(strQuery, CType(Nothing, DbConnection), tablename, ds)
        End Function

        ''' <summary>The code and description columns of a lookup table: TABHHxx has tb_codhhxx and tb_deshhxx.</summary>
        Private Shared Sub CampiTabella(ByVal strTabella As String, ByRef strCampoCod As String, ByRef strCampoDes As String)
            Select Case strTabella.ToUpper
                Case "ARTICO" : strCampoCod = "ar_codart" : strCampoDes = "ar_descr"
                Case "DISTBAS" : strCampoCod = "db_coddb" : strCampoDes = "db_descr"
                Case Else
                    strCampoCod = "tb_cod" & strTabella.Substring(3).ToLower
                    strCampoDes = "tb_des" & strTabella.Substring(3).ToLower
            End Select
        End Sub

        ''' <summary>
        ''' Looks a code up in the company's table: "S" compares it as text, "N" as a number. True when found,
        ''' with its description in strDescr and its rows in dttOut.
        ''' </summary>
        Public Function ValCodiceDb(ByVal strCodice As String, ByVal strDitta As String, ByVal strTabella As String, ByVal strTipo As String, ByRef strDescr As String, Optional ByRef dttOut As DataTable = Nothing, Optional ByVal strCampoCod As String = "", Optional ByVal strCampoDes As String = "", Optional ByVal strFiltro As String = "") As Boolean
            Dim strCod As String = "", strDes As String = ""
            Dim dCodice As Decimal
            CampiTabella(strTabella, strCod, strDes)
            If strCampoCod <> "" Then strCod = strCampoCod
            If strCampoDes <> "" Then strDes = strCampoDes
            Dim oCodice As Object = strCodice
            If strTipo = "N" Then
                If Not Decimal.TryParse(strCodice, NumberStyles.Any, CultureInfo.InvariantCulture, dCodice) Then Return False
                oCodice = dCodice
            Else
                strCod = "CAST(" & strCod & " AS varchar)"
            End If
            Dim strQuery As String = "SELECT * FROM " & strTabella.ToLower & " WHERE codditt = @p0 AND " & strCod & " = @p1" & If(strFiltro <> "", " AND (" & strFiltro & ")", "")
            dttOut = Riempi(strQuery, Nothing, New DataTable, strDitta, oCodice)
            If dttOut.Rows.Count = 0 Then Return False
            strDescr = NTSCStr(dttOut.Rows(0)(strDes))
            Return True
        End Function

        ''' <summary>Loads the company's rows of a table, with an optional SQL filter, into the table of that name in ds.</summary>
        Public Function LeggiTabellaSemplice(ByVal strDitta As String, ByVal strTabella As String, ByRef ds As DataSet, Optional ByVal bPerDitta As Boolean = True, Optional ByVal strFiltro As String = "") As Boolean
            If ds Is Nothing Then ds = New DataSet
            If ds.Tables.Contains(strTabella) Then ds.Tables.Remove(strTabella)
            Riempi("SELECT * FROM " & strTabella.ToLower & " WHERE codditt = @p0" & If(strFiltro <> "", " AND (" & strFiltro & ")", ""), Nothing, ds.Tables.Add(strTabella), strDitta)
            Return True
        End Function

        ''' <summary>The column list of an INSERT: codditt and the columns named with the prefix (not the xx_ ones).</summary>
        Public Function GetQueryInsertField(ByVal dtt As DataTable, ByVal strPrefisso As String, ByVal strEsclusi As String, ByVal strPrefissoChiave As String) As String
            Return " (" & String.Join(",", CampiInsert(dtt, strPrefisso, strEsclusi, strPrefissoChiave)) & ") "
        End Function

        ''' <summary>The VALUES list of the row, in the order of GetQueryInsertField.</summary>
        Public Function GetQueryInsertValue(ByVal dtt As DataTable, ByVal dtr As DataRow, ByVal strPrefisso As String, ByVal strEsclusi As String, ByVal strPrefissoChiave As String) As String
            Dim valori As New List(Of String)
            For Each strCampo As String In CampiInsert(dtt, strPrefisso, strEsclusi, strPrefissoChiave)
                Dim o As Object = dtr(strCampo)
                If IsDBNull(o) Then
                    valori.Add("NULL")
                ElseIf TypeOf o Is String Then
                    valori.Add(CStrSQL(o))
                ElseIf TypeOf o Is Date Then
                    valori.Add(CStrSQL(CDate(o).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)))
                Else
                    valori.Add(Convert.ToString(o, CultureInfo.InvariantCulture))
                End If
            Next
            Return "(" & String.Join(",", valori) & ")"
        End Function

        Private Shared Function CampiInsert(ByVal dtt As DataTable, ByVal strPrefisso As String, ByVal strEsclusi As String, ByVal strPrefissoChiave As String) As List(Of String)
            Dim campi As New List(Of String)
            Dim esclusi() As String = strEsclusi.ToLower.Split(";"c)
            For Each col As DataColumn In dtt.Columns
                Dim strNome As String = col.ColumnName.ToLower
                If (strNome = "codditt" OrElse strNome.StartsWith(strPrefisso) OrElse strNome.StartsWith(strPrefissoChiave)) AndAlso Array.IndexOf(esclusi, strNome) < 0 Then campi.Add(col.ColumnName)
            Next
            Return campi
        End Function

        Public Function GetFactory(ByVal tipoDb As DBTIPO) As DbProviderFactory
            Return NpgsqlFactory.Instance
        End Function

        Public Function CreateParam(ByVal factory As DbProviderFactory, ByVal strNome As String, ByVal tipo As DbType, ByVal nSize As Integer, ByVal oValore As Object) As DbParameter
            Dim p As DbParameter = factory.CreateParameter()
            p.ParameterName = strNome
            p.DbType = tipo
            p.Size = nSize
            p.Value = oValore
            Return p
        End Function

        ''' <summary>Runs a stored procedure (a PostgreSQL function); its output parameters get their values.</summary>
        Public Function ExecuteSP(ByVal cmd As DbCommand) As Integer
            Dim conn As DbConnection = ApriDB()
            Try
                cmd.Connection = conn
                Return cmd.ExecuteNonQuery()
            Finally
                conn.Close()
            End Try
        End Function

        Public Function GetUltaggArtico(ByVal strDitta As String, ByVal strCodart As String) As Object
            Dim dtt As DataTable = Riempi("SELECT ar_ultagg FROM artico WHERE codditt = @p0 AND ar_codart = @p1", Nothing, New DataTable, strDitta, strCodart)
            Return If(dtt.Rows.Count = 0, DBNull.Value, dtt.Rows(0)(0))
        End Function

        ''' <summary>Loads the article strCodArt into a new ARTICO table of ds (no rows when there is none).</summary>
        Public Overridable Function GetDataApri(ByVal strDitta As String, ByVal strQuery As String, ByVal strCodArt As String, ByRef ds As DataSet, ByVal strOrderBy As String) As Boolean
            If ds Is Nothing Then ds = New DataSet
            If ds.Tables.Contains("ARTICO") Then ds.Tables.Remove("ARTICO")
            Riempi("SELECT * FROM artico WHERE codditt = @p0 AND ar_codart = @p1", Nothing, ds.Tables.Add("ARTICO"), strDitta, strCodArt)
            Return True
        End Function

        ''' <summary>Writes the article row: INSERT when new, else UPDATE, or DELETE; its database columns only.</summary>
        Public Overridable Function SalvaArtico(ByVal strDitta As String, ByVal dtr As DataRow, ByVal bDelete As Boolean) As Boolean
            Dim strCodart As String = NTSCStr(If(dtr.RowState = DataRowState.Added, dtr("ar_codart"), dtr("ar_codart", DataRowVersion.Original)))
            If bDelete Then Return EseguiParam("DELETE FROM artico WHERE codditt = @p0 AND ar_codart = @p1", Nothing, strDitta, strCodart) >= 0
            Dim campi As New List(Of String), valori As New List(Of Object)
            For Each col As DataColumn In dtr.Table.Columns
                If Not col.ColumnName.ToLower.StartsWith("xx_") Then campi.Add(col.ColumnName) : valori.Add(dtr(col))
            Next
            Dim par As New List(Of String)
            For i As Integer = 2 To campi.Count + 1
                par.Add("@p" & i)
            Next
            Dim strQuery As String
            If dtr.RowState = DataRowState.Added Then
                strQuery = "INSERT INTO artico (" & String.Join(",", campi) & ") VALUES (" & String.Join(",", par) & ")"
            Else
                strQuery = "UPDATE artico SET " & String.Join(",", campi.Select(Function(c, i) c & " = " & par(i))) & " WHERE codditt = @p0 AND ar_codart = @p1"
            End If
            valori.InsertRange(0, {strDitta, strCodart})
            Return EseguiParam(strQuery, Nothing, valori.ToArray) = 1
        End Function

    End Class

End Namespace
