' Extends the article data layer with wine-specific data: four per-article child tables
' (TABHHPREN, TABHHMETR, TABHHVARI, TABHHPAPR), text columns on ARTICO resolved from lookup
' tables, and checks on an article's telematic id and key. Loading runs through GetDataApri, which
' lets the base class fill ARTICO, then has PDB_GetDataTabelle reload the four child tables for
' the first article and PDB_AggiungiCampiArtico add the xx_ columns. Saving is per child table:
' each PDB_Salva method deletes the article's stored rows and reinserts the DataSet rows inside
' its own transaction, while PDB_AggiornaTabelleTelematico copies all four sets from one article
' code to another. Most methods catch their own errors, pass them to GestErr and report failure
' through a False or empty result.
Imports System.Data.Common

''' <summary>
''' Only GetDataApri overrides a base member; the other members are new, and all but GetActkey are
''' Overridable, so a derived class can replace them one at a time.
''' </summary>
Public Class WineArticleStore
	Inherits CLDMGARTI

	''' <summary>
	''' Returns True when MOVMAG holds at least one movement of the company for this article flagged
	''' mm_hhfltelematico = 'S'. PDB_GetCampoTabella answers "0" for no match and "" on error, so a
	''' failed lookup also returns True.
	''' </summary>
	Public Overridable Function PDB_BloccaChiaveTelematica(ByVal strDitta As String, ByVal strCodart As String) As Boolean
		PDB_BloccaChiaveTelematica = False

		Dim strRetValue As String = ""

		Try

			' The selected field is mm_codart, so a match returns the article code itself (for
			' article "A1" the answer is "A1"), which differs from "0" and marks the key as
			' blocked.
			strRetValue = PDB_GetCampoTabella("MOVMAG", "mm_codart", "mm_hhfltelematico='S' and codditt=" & CStrSQL(strDitta) & " and mm_codart=" & CStrSQL(strCodart))

			If strRetValue <> "0" Then
				Return True
			End If

		Catch ex As Exception
			' Only exceptions that escape PDB_GetCampoTabella land here, and they yield False,
			' whereas a lookup that fails inside it yields "" and hence True.
			GestErr(ex, Me)
			PDB_BloccaChiaveTelematica = False
		End Try

	End Function

	''' <summary>
	''' Copies every row of the four child tables from strCodartOld to strCodartNew within company
	''' strDitta, using INSERT ... SELECT so the database does the copy without loading rows here.
	''' The old rows stay in place, and an old article with no rows simply produces no inserts.
	''' Returns True once all four statements have run, False after an error.
	''' </summary>
	Public Overridable Function PDB_AggiornaTabelleTelematico(ByVal strDitta As String, ByVal strCodartNew As String, ByVal strCodartOld As String) As Boolean
		PDB_AggiornaTabelleTelematico = False
		Dim strQuery As String = ""
		Dim connPar As DbConnection = Nothing

		' When IsInTrans is set, a fresh connection is opened and a transaction begun on it, and
		' every statement below is routed to connPar; otherwise each Execute uses its default
		' connection.
		If IsInTrans Then
			connPar = ApriDB()
			Me.ApriTrans(connPar)
		End If

		Try

			' strCodartNew is written into the SELECT list as a literal, so each source row
			' (codditt, 'OLD', pe_codhhpe) is inserted again as (codditt, 'NEW', pe_codhhpe); if
			' old "A1" holds three practices, "A2" gains the same three.
			strQuery = "INSERT INTO TABHHPREN " & _
					   " (codditt,pe_codart,pe_codhhpe) " & _
					   " SELECT codditt, " & CStrSQL(strCodartNew) & ", pe_codhhpe FROM TABHHPREN WHERE codditt = " & CStrSQL(strDitta) & " AND pe_codart = " & CStrSQL(strCodartOld)
			If IsInTrans Then
				Execute(strQuery, connection:=connPar)
			Else
				Execute(strQuery)
			End If


			strQuery = "INSERT INTO TABHHMETR " &
					   " (codditt,mt_codart,mt_codhhmt) " &
					   " SELECT codditt, " & CStrSQL(strCodartNew) & ", mt_codhhmt FROM TABHHMETR WHERE codditt = " & CStrSQL(strDitta) & " AND mt_codart = " & CStrSQL(strCodartOld)
			If IsInTrans Then
				Execute(strQuery, connection:=connPar)
			Else
				Execute(strQuery)
			End If

			' Unlike the other three tables, TABHHVARI also carries vr_percentuale, so the copy
			' keeps each variety's percentage along with its code.
			strQuery = "INSERT INTO TABHHVARI " &
					   " (codditt,vr_codart,vr_codhhvr,vr_percentuale) " &
					   " SELECT codditt, " & CStrSQL(strCodartNew) & ", vr_codhhvr,vr_percentuale FROM TABHHVARI WHERE codditt = " & CStrSQL(strDitta) & " AND vr_codart = " & CStrSQL(strCodartOld)
			If IsInTrans Then
				Execute(strQuery, connection:=connPar)
			Else
				Execute(strQuery)
			End If

			strQuery = "INSERT INTO TABHHPAPR " &
					   " (codditt,pp_codart,pp_codhhpp) " &
					   " SELECT codditt, " & CStrSQL(strCodartNew) & ", pp_codhhpp FROM TABHHPAPR WHERE codditt = " & CStrSQL(strDitta) & " AND pp_codart = " & CStrSQL(strCodartOld)
			If IsInTrans Then
				Execute(strQuery, connection:=connPar)
			Else
				Execute(strQuery)
			End If

			' The commit and close happen only on the branch that opened connPar, after all four
			' inserts, so on that branch the copies are applied together.
			If IsInTrans Then
				ChiudiTrans()
				connPar.Close()
			End If

			Return True

		Catch ex As Exception
			' connPar is set only when the IsInTrans branch ran, so rollback and close are
			' attempted only for the connection this method opened; strQuery still holds the
			' failing statement for GestErr.
			If connPar IsNot Nothing Then
				Me.AnnullaTrans()
				connPar.Close()
			End If
			GestErr(ex, Me, strQuery)
			' Leaving here returns the False assigned at the start.
			Exit Function
		End Try
	End Function

	''' <summary>
	''' The base class fills the DataSet first, and the wine-specific work runs only when that
	''' succeeded.
	''' </summary>
	Public Overrides Function GetDataApri(ByVal strDitta As String, ByVal strQuery As String, ByVal strCodArt As String, ByRef ds As System.Data.DataSet, ByVal strOrderBy As String) As Boolean
		Dim bRetVal As Boolean = MyBase.GetDataApri(strDitta, strQuery, strCodArt, ds, strOrderBy)
		If bRetVal = True Then
			' Child tables are loaded only for the first ARTICO row's ar_codart, so with several
			' articles in the set they describe row 0 alone; with no rows they are not touched,
			' though the xx_ columns are still added.
			Try

				'******************************************************************************
				' Leggo i campi addizionali specifici Telematico
				'******************************************************************************
				If ds.Tables("ARTICO").Rows.Count > 0 Then bRetVal = PDB_GetDataTabelle(ds, strDitta, NTSCStr(ds.Tables("ARTICO").Rows(0).Item("ar_codart")))

				'************************************************************************************
				' Aggiungo campi necessari per la gestione degli articoli relativi a TELEMATICO 
				'************************************************************************************
				PDB_AggiungiCampiArtico(ds, strDitta)


			Catch ex As Exception
				' PDB_AggiungiCampiArtico has no handler of its own, so a failure there, such as
				' adding xx_ columns that ARTICO already holds (Columns.Add throws on a duplicate
				' name), ends up here and makes the result False.
				GestErr(ex, Me)
				bRetVal = False
			End Try
		End If

		' The result is the base result when that failed, otherwise the outcome of
		' PDB_GetDataTabelle, or False if an exception was caught above.
		GetDataApri = bRetVal

	End Function

	''' <summary>
	''' Reloads the four child tables of article strCodArt into ds under fixed table names, and for
	''' the first three adds an xx_des column filled from the matching lookup table.
	''' </summary>
	Public Overridable Function PDB_GetDataTabelle(ByRef ds As System.Data.DataSet, ByVal strDitta As String, ByVal strCodArt As String) As Boolean
		'***************************************************************************
		' Legge dati delle tabelle aggiuntive (che vengono inizializzate) ****
		'***************************************************************************
		Dim strTmpQuery As String = ""
		Dim strRecord As String = ""
		' Starts as True and is cleared only in the handler; a code whose lookup fails does not
		' count as a failure.
		PDB_GetDataTabelle = True

		Try

			'************************************************************************************
			'*** Pratiche enologiche ****
			'************************************************************************************

			If ds.Tables.Contains("TABHHPREN") Then ds.Tables.Remove("TABHHPREN")
			' The earlier copy of the table is dropped just above so each call starts from the
			' current database rows; without that, the Columns.Add below would find xx_deshhpe
			' already present and throw on a second load of the same DataSet.
			strTmpQuery = "SELECT * "
			strTmpQuery += "FROM tabhhpren "
			strTmpQuery += String.Format("WHERE codditt = {0} AND pe_codart = {1}", CStrSQL(strDitta), CStrSQL(strCodArt))
			' OpenRecordset receives ds and its result is assigned back to the ByRef parameter, so
			' the caller's reference ends up on the DataSet that holds TABHHPREN.
			ds = OpenRecordset(strTmpQuery, connection:=Nothing, tablename:="TABHHPREN", ds:=ds)

			With ds.Tables("TABHHPREN").Columns
				' The description column is not part of the query, so it is added after loading
				' and filled row by row below.
				.Add(New DataColumn("xx_deshhpe", GetType(String)))
			End With
			For Each driTocopy As DataRow In ds.Tables("TABHHPREN").Rows
				With driTocopy
					strRecord = ""
					' Only a True result copies strRecord into the row; a code missing from
					' TABHHPE leaves xx_deshhpe as DBNull.
					If ValCodiceDb(.Item("pe_codhhpe").ToString, strDitta, "TABHHPE", "S", strRecord) Then .Item("xx_deshhpe") = strRecord
				End With
			Next

			'************************************************************************************
			'*** Menzioni tradizionali ****
			'************************************************************************************

			If ds.Tables.Contains("TABHHMETR") Then ds.Tables.Remove("TABHHMETR")
			strTmpQuery = "SELECT * "
			strTmpQuery += "FROM tabhhmetr "
			strTmpQuery += String.Format("WHERE codditt = {0} AND mt_codart = {1}", CStrSQL(strDitta), CStrSQL(strCodArt))
			' Same remove, load and describe pattern as TABHHPREN, with codes checked against
			' TABHHMT.
			ds = OpenRecordset(strTmpQuery, connection:=Nothing, tablename:="TABHHMETR", ds:=ds)
			With ds.Tables("TABHHMETR").Columns
				.Add(New DataColumn("xx_deshhmt", GetType(String)))
			End With
			For Each driTocopy As DataRow In ds.Tables("TABHHMETR").Rows
				With driTocopy
					strRecord = ""
					If ValCodiceDb(.Item("mt_codhhmt").ToString, strDitta, "TABHHMT", "S", strRecord) Then .Item("xx_deshhmt") = strRecord
				End With
			Next

			'************************************************************************************
			'*** Varietà ****
			'************************************************************************************

			If ds.Tables.Contains("TABHHVARI") Then ds.Tables.Remove("TABHHVARI")
			strTmpQuery = "SELECT * "
			strTmpQuery += "FROM tabhhvari "
			strTmpQuery += String.Format("WHERE codditt = {0} AND vr_codart = {1}", CStrSQL(strDitta), CStrSQL(strCodArt))
			' Same pattern again for varieties, with codes checked against TABHHVR.
			ds = OpenRecordset(strTmpQuery, connection:=Nothing, tablename:="TABHHVARI", ds:=ds)
			With ds.Tables("TABHHVARI").Columns
				.Add(New DataColumn("xx_deshhvr", GetType(String)))
			End With
			For Each driTocopy As DataRow In ds.Tables("TABHHVARI").Rows
				With driTocopy
					strRecord = ""
					If ValCodiceDb(.Item("vr_codhhvr").ToString, strDitta, "TABHHVR", "S", strRecord) Then .Item("xx_deshhvr") = strRecord
				End With
			Next

			'************************************************************************************
			'*** Paesi di provenienza ****
			'************************************************************************************

			If ds.Tables.Contains("TABHHPAPR") Then ds.Tables.Remove("TABHHPAPR")
			strTmpQuery = "SELECT * "
			strTmpQuery += "FROM tabhhpapr "
			strTmpQuery += String.Format("WHERE codditt = {0} AND pp_codart = {1}", CStrSQL(strDitta), CStrSQL(strCodArt))
			' TABHHPAPR gets no description column and is left exactly as read.
			ds = OpenRecordset(strTmpQuery, connection:=Nothing, tablename:="TABHHPAPR", ds:=ds)
		Catch ex As Exception
			' Tables loaded before the failure remain in ds; only the result turns False.
			GestErr(ex, Me)
			PDB_GetDataTabelle = False
		End Try
	End Function

	''' <summary>
	''' Adds 23 xx_ columns to ARTICO and, for every row, fills them from the codes in the matching
	''' ar_hh columns. Codes read as integers count as set only when above zero and are looked up
	''' with "N"; codes read as strings count as set when not blank and use "S". Each filled column
	''' starts as "" and keeps it when the code is unset or the lookup fails. ARTICO must not
	''' already hold these columns.
	''' </summary>
	Public Overridable Sub PDB_AggiungiCampiArtico(ByRef ds As DataSet, ByVal strDitta As String)
		'************************************************************************************
		' Aggiunge campi necessari per la gestione degli articoli relativi alle cative
		'************************************************************************************
		Dim strTmp As String = ""
		


		With ds.Tables("ARTICO").Columns
			.Add(New DataColumn("xx_hhcodviti", GetType(String)))
			.Add(New DataColumn("xx_hhcodcols", GetType(String)))
			.Add(New DataColumn("xx_hhcoddenom", GetType(String)))
			.Add(New DataColumn("xx_hhartsupero", GetType(String)))
			.Add(New DataColumn("xx_hhcodcont", GetType(String)))
			.Add(New DataColumn("xx_hhcodregione", GetType(String)))
			.Add(New DataColumn("xx_hhcodcategoria", GetType(String)))
			.Add(New DataColumn("xx_hhcodcolore", GetType(String)))
			.Add(New DataColumn("xx_hhcodzonaviticola", GetType(String)))
			.Add(New DataColumn("xx_hhattocert", GetType(String)))
			.Add(New DataColumn("xx_hhcodvigna", GetType(String)))
			.Add(New DataColumn("xx_hhcodclassificazione", GetType(String)))
			.Add(New DataColumn("xx_hhcodDOPIGP", GetType(String)))
			.Add(New DataColumn("xx_hhprovenienza", GetType(String)))
			.Add(New DataColumn("xx_hhcodsottozona", GetType(String)))
			.Add(New DataColumn("xx_hhcodcodvigna", GetType(String)))
			.Add(New DataColumn("xx_hhcodbiologico", GetType(String)))
			.Add(New DataColumn("xx_hhcodtenorezucchero", GetType(String)))
			.Add(New DataColumn("xx_hhcodstatofisico", GetType(String)))
			.Add(New DataColumn("xx_hhcodebacchus", GetType(String)))
			.Add(New DataColumn("xx_hhunmiscate", GetType(String)))
			.Add(New DataColumn("xx_hhmetodoPE", GetType(String)))
			.Add(New DataColumn("xx_hhtrattamento", GetType(String)))

		End With

		' Every ARTICO row is processed, not just the first, so a set with several articles gets
		' lookup text for each.
		For Each driTocopy As DataRow In ds.Tables("ARTICO").Rows
			With driTocopy

				'Inizalizza campi da valorizzare
				.Item("xx_hhcodviti") = ""
				.Item("xx_hhcoddenom") = ""
				.Item("xx_hhartsupero") = ""
				.Item("xx_hhcodcont") = ""
				.Item("xx_hhcodcols") = ""
				.Item("xx_hhcodregione") = ""
				.Item("xx_hhcodcolore") = ""
				.Item("xx_hhcodzonaviticola") = ""
				.Item("xx_hhcodcategoria") = ""
				.Item("xx_hhattocert") = ""
				.Item("xx_hhcodclassificazione") = ""
				.Item("xx_hhcodDOPIGP") = ""
				.Item("xx_hhprovenienza") = ""
				.Item("xx_hhcodsottozona") = ""
				.Item("xx_hhcodvigna") = ""
				.Item("xx_hhcodbiologico") = ""
				.Item("xx_hhcodtenorezucchero") = ""
				.Item("xx_hhcodstatofisico") = ""
				.Item("xx_hhcodebacchus") = ""
				.Item("xx_hhunmiscate") = ""
				.Item("xx_hhmetodoPE") = ""
				.Item("xx_hhtrattamento") = ""

				'************************************************************************************
				' Vitigno denominazione
				'************************************************************************************
				If NTSCInt(.Item("ar_hhcodviti")) > 0 Then
					strTmp = ""
					Dim rsTmp As DataSet = Nothing
					' Vitigno goes through LeggiTabellaSemplice with an unquoted numeric filter,
					' e.g. code 12 gives "tb_codhhvi = 12", and the first matching row's
					' tb_deshhvi is copied.
					Dim strFilter As String = String.Format("tb_codhhvi = {0}", .Item("ar_hhcodviti").ToString)
					LeggiTabellaSemplice(strDitta, "TABHHVI", rsTmp, False, strFilter)
					' When no row matches, xx_hhcodviti keeps the "" set above.
					If rsTmp.Tables(0).Rows.Count > 0 Then
						.Item("xx_hhcodviti") = rsTmp.Tables(0).Rows(0).Item("tb_deshhvi")
					End If
				End If

				'************************************************************************************
				' Colore spumante
				'************************************************************************************
				If NTSCInt(.Item("ar_hhcodcols")) > 0 Then
					strTmp = ""
					' Numeric codes such as this one are passed as text with flag "N"; only a True
					' result copies strTmp, so a code missing from TABHHCV leaves "".
					If ValCodiceDb(.Item("ar_hhcodcols").ToString, strDitta, "TABHHCV", "N", strTmp) Then .Item("xx_hhcodcols") = strTmp
				End If


				'************************************************************************************
				' Continente
				'************************************************************************************
				If NTSCInt(.Item("ar_hhcodcont")) > 0 Then
					strTmp = ""
					If ValCodiceDb(.Item("ar_hhcodcont").ToString, strDitta, "TABHHCN", "N", strTmp) Then .Item("xx_hhcodcont") = strTmp
				End If

				'************************************************************************************
				' Regione
				'************************************************************************************
				If NTSCInt(.Item("ar_hhcodregione")) > 0 Then
					strTmp = ""
					' Region follows the same numeric rule: a code of 0 skips the lookup entirely.
					If ValCodiceDb(.Item("ar_hhcodregione").ToString, strDitta, "TABHHCR", "N", strTmp) Then .Item("xx_hhcodregione") = strTmp
				End If

				'************************************************************************************
				' Denominazione
				'************************************************************************************
				If NTSCInt(.Item("ar_hhcoddenom")) > 0 Then
					strTmp = ""
					If ValCodiceDb(.Item("ar_hhcoddenom").ToString, strDitta, "TABHHCD", "N", strTmp) Then .Item("xx_hhcoddenom") = strTmp
				End If

				'************************************************************************************
				' Articolo superiore
				'************************************************************************************
				If NTSCStr(.Item("ar_hhartsupero")).Trim > "" Then
					strTmp = ""
					' From here on the codes are strings: a value that is blank after Trim is
					' skipped and the lookup uses flag "S". Articolo superiore is checked against
					' ARTICO itself, so the column shows the text returned for the other article.
					If ValCodiceDb(.Item("ar_hhartsupero").ToString, strDitta, "ARTICO", "S", strTmp) Then .Item("xx_hhartsupero") = strTmp
				End If

				'************************************************************************************
				' Categoria
				'************************************************************************************
				If NTSCStr(.Item("ar_hhcodcategoria")).Trim > "" Then
					strTmp = ""
					Dim rsTmp As New DataTable
					' This lookup also passes rsTmp to receive the matching record, so one call
					' yields both the category text and its unit of measure.
					If ValCodiceDb(.Item("ar_hhcodcategoria").ToString, strDitta, "TABHHCT", "S", strTmp, rsTmp) Then
						.Item("xx_hhcodcategoria") = strTmp
						' The unit comes from the first returned row and is lowercased, e.g. "HL"
						' becomes "hl"; xx_hhunmiscate has no ar_ code column of its own and is
						' set only here.
						.Item("xx_hhunmiscate") = NTSCStr(rsTmp.Rows(0).Item("tb_unmis")).ToLower
					End If
				End If

				'************************************************************************************
				' Zona viticola
				'************************************************************************************
				If NTSCStr(.Item("ar_hhcodzonaviticola")).Trim > "" Then
					strTmp = ""
					If ValCodiceDb(.Item("ar_hhcodzonaviticola").ToString, strDitta, "TABHHZV", "S", strTmp) Then .Item("xx_hhcodzonaviticola") = strTmp
				End If

				'************************************************************************************
				' Colore vino
				'************************************************************************************
				If NTSCStr(.Item("ar_hhcodcolore")).Trim > "" Then
					strTmp = ""
					If ValCodiceDb(.Item("ar_hhcodcolore").ToString, strDitta, "TABHHCO", "S", strTmp) Then .Item("xx_hhcodcolore") = strTmp
				End If

				'************************************************************************************
				' Atto certificabile
				'************************************************************************************
				If NTSCStr(.Item("ar_hhattocert")).Trim > "" Then
					strTmp = ""
					' Lookups up to the end of the row differ only in the code column and the
					' lookup table used.
					If ValCodiceDb(.Item("ar_hhattocert").ToString, strDitta, "TABHHAC", "S", strTmp) Then .Item("xx_hhattocert") = strTmp
				End If

				'************************************************************************************
				' Classificazione provvisoria
				'************************************************************************************
				If NTSCStr(.Item("ar_hhcodclassificazione")).Trim > "" Then
					strTmp = ""
					If ValCodiceDb(.Item("ar_hhcodclassificazione").ToString, strDitta, "TABHHCL", "S", strTmp) Then .Item("xx_hhcodclassificazione") = strTmp
				End If

				'************************************************************************************
				' DOP/IGP
				'************************************************************************************
				If NTSCStr(.Item("ar_hhcodDOPIGP")).Trim > "" Then
					strTmp = ""
					If ValCodiceDb(.Item("ar_hhcodDOPIGP").ToString, strDitta, "TABHHDI", "S", strTmp) Then .Item("xx_hhcodDOPIGP") = strTmp
				End If

				'************************************************************************************
				' Provenienza
				'************************************************************************************
				If NTSCStr(.Item("ar_hhprovenienza")).Trim > "" Then
					strTmp = ""
					If ValCodiceDb(.Item("ar_hhprovenienza").ToString, strDitta, "TABHHPR", "S", strTmp) Then .Item("xx_hhprovenienza") = strTmp
				End If

				'************************************************************************************
				' Sotto zona
				'************************************************************************************
				If NTSCStr(.Item("ar_hhcodsottozona")).Trim > "" Then
					strTmp = ""
					' Sotto zona is resolved on its own, without reference to the zona viticola
					' read above.
					If ValCodiceDb(.Item("ar_hhcodsottozona").ToString, strDitta, "TABHHSZ", "S", strTmp) Then .Item("xx_hhcodsottozona") = strTmp
				End If

				'************************************************************************************
				' Vigna 
				'************************************************************************************
				If NTSCStr(.Item("ar_hhcodvigna")).Trim > "" Then
					strTmp = ""
					If ValCodiceDb(.Item("ar_hhcodvigna").ToString, strDitta, "TABHHVG", "S", strTmp) Then .Item("xx_hhcodvigna") = strTmp
				End If

				'************************************************************************************
				' Biologico 
				'************************************************************************************
				If NTSCStr(.Item("ar_hhcodbiologico")).Trim > "" Then
					strTmp = ""
					If ValCodiceDb(.Item("ar_hhcodbiologico").ToString, strDitta, "TABHHBI", "S", strTmp) Then .Item("xx_hhcodbiologico") = strTmp
				End If

				'************************************************************************************
				' Tenore in zucchero 
				'************************************************************************************
				If NTSCStr(.Item("ar_hhcodtenorezucchero")).Trim > "" Then
					strTmp = ""
					If ValCodiceDb(.Item("ar_hhcodtenorezucchero").ToString, strDitta, "TABHHTZ", "S", strTmp) Then .Item("xx_hhcodtenorezucchero") = strTmp
				End If

				'************************************************************************************
				' Stato Fisico 
				'************************************************************************************
				If NTSCStr(.Item("ar_hhcodstatofisico")).Trim > "" Then
					strTmp = ""
					' Stato fisico follows the same string rule and table lookup.
					If ValCodiceDb(.Item("ar_hhcodstatofisico").ToString, strDitta, "TABHHSF", "S", strTmp) Then .Item("xx_hhcodstatofisico") = strTmp
				End If

				'************************************************************************************
				' Ebbacchus
				'************************************************************************************
				If NTSCStr(.Item("ar_hhcodebacchus")).Trim > "" Then
					strTmp = ""
					If ValCodiceDb(.Item("ar_hhcodebacchus").ToString, strDitta, "TABHHEB", "S", strTmp) Then .Item("xx_hhcodebacchus") = strTmp
				End If

				'************************************************************************************
				' Metodo PE
				'************************************************************************************
				If NTSCStr(.Item("ar_hhmetodoPE")).Trim > "" Then
					strTmp = ""
					If ValCodiceDb(.Item("ar_hhmetodoPE").ToString, strDitta, "TABHHMP", "S", strTmp) Then .Item("xx_hhmetodoPE") = strTmp
				End If

				'************************************************************************************
				' Trattamento
				'************************************************************************************
				If NTSCStr(.Item("ar_hhtrattamento")).Trim > "" Then
					strTmp = ""
					' Last lookup of the row; every xx_ column filled in this loop now holds
					' either lookup text or "".
					If ValCodiceDb(.Item("ar_hhtrattamento").ToString, strDitta, "TABHHTR", "S", strTmp) Then .Item("xx_hhtrattamento") = strTmp
				End If

				'************************************************************************************

			End With
		Next
	End Sub

	''' <summary>
	''' Reads the description of vine code nCodice for company sDitta into strOut. Returns True with
	''' strOut set when a row exists, False with strOut left as passed in when none does, and False
	''' with strOut cleared on error.
	''' </summary>
	Public Overridable Function PDB_LeggiVitigno(sDitta As String, nCodice As Short, nMagazzino As Short, ByRef strOut As String) As Boolean

		PDB_LeggiVitigno = True
		Dim strTmpQuery As String = ""
		Try
			' nCodice is formatted without quotes, e.g. 7 gives "tb_codhhvi = 7"; TOP 1 caps the
			' result at one row, so the Count = 1 test below means found.
			strTmpQuery = String.Format("SELECT TOP 1 tb_deshhvi FROM tabhhvi WHERE tb_codhhvi = {0} AND codditt = {1}", nCodice, CStrSQL(sDitta))
			Dim DS As DataSet = Me.OpenRecordset(strTmpQuery, connection:=Nothing, tablename:="TABHHVI")
			If DS.Tables("TABHHVI").Rows.Count = 1 Then
				strOut = NTSCStr(DS.Tables("TABHHVI").Rows(0).Item("tb_deshhvi"))
				Exit Function
			Else
				PDB_LeggiVitigno = False
				Exit Function
			End If
		Catch ex As Exception
			strOut = "" : PDB_LeggiVitigno = False
			GestErr(ex, Me, strTmpQuery)
			Exit Function
		End Try
	End Function

	''' <summary>
	''' Checks whether the telematic id and key of article strCodartCorrente clash with other
	''' articles of strDitta, returning clashing article codes through the two ByRef strings. True
	''' means the checks ran, not that there was no clash; the caller must inspect both strings.
	''' </summary>
	Public Overridable Function PDB_TestIdTelematico(ByVal strDitta As String, ByVal strIdTelematico As String, ByVal strChiaveTelematico As String, ByRef strCodartIDDiverso As String, ByRef strCodartChiaveDiversa As String, ByVal strCodartCorrente As String) As Boolean
		PDB_TestIdTelematico = False

		' Both outputs are cleared first, so an empty string means no clash of that kind.
		strCodartIDDiverso = ""
		strCodartChiaveDiversa = ""

		Dim strTmpQuery As String = ""
		Dim rsTmp As New DataTable


		Try

			'Cerco se ci sono altri articoli che hanno stesso id telematico (strIdTelematico) e chiave diversa da strChiaveTelematico 
			'PARTO CON L'UNIRE CONTROLLI PER FAR VEDERE TUTTI GLI ERRORI CHE ESISTONO (SE CE NE SONO DIVERSI)

			strTmpQuery = String.Format("SELECT ar_codart FROM artico WHERE codditt = {0} AND ar_hhidtelematico <> '' AND ar_hhidtelematico <> {1} AND ar_hhchiavetelematico = {2}", CStrSQL(strDitta), CStrSQL(strIdTelematico), CStrSQL(strChiaveTelematico))
			' strCodartIDDiverso collects articles that use the same key under a different, non-empty id.
			rsTmp = OpenRecordset(strTmpQuery, connection:=Nothing)
			If rsTmp.Rows.Count > 0 Then
				For Each riga As DataRow In rsTmp.Rows
					' Codes are joined with a trailing semicolon, e.g. two matches give "A1;B2;".
					strCodartIDDiverso = strCodartIDDiverso & NTSCStr(riga.Item("ar_codart")) & ";"
				Next
			End If

			strTmpQuery = String.Format("SELECT ar_codart, ar_hhchiavetelematico FROM artico WHERE codditt = {0} AND ar_hhidtelematico = {1} AND ar_hhchiavetelematico > '' AND ar_hhchiavetelematico <> {2} AND ar_codart <> {3}", CStrSQL(strDitta), CStrSQL(strIdTelematico), CStrSQL(strChiaveTelematico), CStrSQL(strCodartCorrente))
			' strCodartChiaveDiversa collects other articles with the same id but a different, non-empty key.
			' Both queries always run, so every clash can be shown at once.
			rsTmp = OpenRecordset(strTmpQuery, connection:=Nothing)
			If rsTmp.Rows.Count > 0 Then
				For Each riga As DataRow In rsTmp.Rows
					strCodartChiaveDiversa = strCodartChiaveDiversa & NTSCStr(riga.Item("ar_codart")) & ";"
				Next
			End If

			Return True

		Catch ex As Exception

			' On error a pending transaction is rolled back, and both outputs keep whatever had
			' been collected before the failure.
			If IsInTrans Then Me.AnnullaTrans()

			PDB_TestIdTelematico = False

			GestErr(ex, Me, strTmpQuery)
			Exit Function
		End Try
	End Function

	''' <summary>
	''' Replaces the stored practices of strCodart with the rows of ds.Tables("TABHHPREN"), or only
	''' deletes them when bDelete is True, inside a transaction on its own connection. The delete
	''' runs first and inserts follow, so the database ends up matching the DataSet; an empty table
	''' clears the article. Returns True after commit, False after any error.
	''' </summary>
	Public Overridable Function PDB_SalvaPraticheEnologiche(ByRef ds As DataSet, ByVal strDitta As String, ByVal strCodart As String, ByVal bDelete As Boolean) As Boolean
		PDB_SalvaPraticheEnologiche = False
		Dim strTmpQuery As String = ""
		Dim strValues As String = ""
		Dim connection As DbConnection = Nothing
		Dim iNumRec As Integer = 0


		Try

			connection = ApriDB()

			' The transaction opened here covers the delete and every insert, so a failure
			' part-way leaves the old rows in place after rollback.
			ApriTrans(connection)

			'*** Cancellazione preventiva dei dettagli
			strTmpQuery = "DELETE tabhhpren "
			strTmpQuery += String.Format("WHERE codditt = {0} AND pe_codart = {1}", CStrSQL(strDitta), CStrSQL(strCodart))

			iNumRec = Execute(strTmpQuery, connection:=connection)

			' Execute returning -1 is treated as failure: the transaction is rolled back, the
			' connection closed and an exception thrown, which the handler below catches and
			' reports.
			If iNumRec = -1 Then
				If IsInTrans Then Me.AnnullaTrans()
				connection.Close()
				Throw New SOLNONEXException(oApp.Tr(Me, 1277912213696871212, "Si è verificato un errore in fase di salvataggio pratiche enologiche."))
			End If

			If bDelete = False Then
				'*** Insert delle pratiche enologiche
				strTmpQuery = "INSERT INTO TABHHPREN "
				' The column list is built once from the DataTable and reused for every row; only
				' the VALUES part changes per row.
				strTmpQuery += Me.GetQueryInsertField(ds.Tables("TABHHPREN"), "pe_", "", "pe_")

				For Each driTocopy As DataRow In ds.Tables("TABHHPREN").Rows
					' Rows marked Deleted are skipped, both because they must not be reinserted
					' and because reading Item on a deleted row throws.
					If driTocopy.RowState <> DataRowState.Deleted Then

						' A row whose pe_codhhpe is DBNull is not written at all.
						If Not IsDBNull(driTocopy.Item("pe_codhhpe")) Then

							strValues = Me.GetQueryInsertValue(ds.Tables("TABHHPREN"), driTocopy, "pe_", "", "pe_")
							iNumRec = Execute(strTmpQuery & " VALUES " & strValues, connection:=connection)

							If iNumRec = -1 Then
								If IsInTrans Then Me.AnnullaTrans()
								connection.Close()
								Throw New SOLNONEXException(oApp.Tr(Me, 1277912213696871212, "Si è verificato un errore in fase di scrittura pratiche enologiche"))
							End If
						End If
					End If
				Next

			End If

			'***
			ChiudiTrans()
			connection.Close()
			' AcceptChanges runs only after commit, so rows become Unchanged and Deleted rows are
			' dropped only when the save succeeded.
			ds.AcceptChanges()

			Return True

		Catch ex As Exception

			If IsInTrans Then Me.AnnullaTrans()
			' The State check avoids closing again when a -1 path above already closed the
			' connection before throwing.
			If connection IsNot Nothing AndAlso connection.State = ConnectionState.Open Then connection.Close()

			PDB_SalvaPraticheEnologiche = False

			GestErr(ex, Me, strTmpQuery)
			Exit Function
		End Try
	End Function

	''' <summary>
	''' Same delete-then-insert save as PDB_SalvaPraticheEnologiche, for TABHHMETR rows.
	''' </summary>
	Public Overridable Function PDB_SalvaMenzioniTradizionali(ByRef ds As DataSet, ByVal strDitta As String, ByVal strCodart As String, ByVal bDelete As Boolean) As Boolean
		PDB_SalvaMenzioniTradizionali = False
		Dim strTmpQuery As String = ""
		Dim strValues As String = ""
		Dim connection As DbConnection = Nothing
		Dim iNumRec As Integer = 0

		Try

			connection = ApriDB()

			ApriTrans(connection)

			'*** Cancellazione preventiva dei dettagli
			strTmpQuery = "DELETE tabhhmetr "
			strTmpQuery += String.Format("WHERE codditt = {0} AND mt_codart = {1}", CStrSQL(strDitta), CStrSQL(strCodart))

			iNumRec = Execute(strTmpQuery, connection:=connection)

			If iNumRec = -1 Then
				If IsInTrans Then Me.AnnullaTrans()
				connection.Close()
				Throw New SOLNONEXException(oApp.Tr(Me, 1277912213696871212, "Si è verificato un errore in fase di salvataggio menzioni tradizionali."))
			End If

			If bDelete = False Then
				'*** Insert delle menzioni tradizionali
				strTmpQuery = "INSERT INTO TABHHMETR "
				strTmpQuery += Me.GetQueryInsertField(ds.Tables("TABHHMETR"), "mt_", "", "mt_")

				For Each driTocopy As DataRow In ds.Tables("TABHHMETR").Rows
					If driTocopy.RowState <> DataRowState.Deleted Then

						' Rows without an mt_codhhmt are skipped rather than inserted.
						If Not IsDBNull(driTocopy.Item("mt_codhhmt")) Then

							strValues = Me.GetQueryInsertValue(ds.Tables("TABHHMETR"), driTocopy, "mt_", "", "mt_")
							iNumRec = Execute(strTmpQuery & " VALUES " & strValues, connection:=connection)

							If iNumRec = -1 Then
								If IsInTrans Then Me.AnnullaTrans()
								connection.Close()
								Throw New SOLNONEXException(oApp.Tr(Me, 1277912213696871212, "Si è verificato un errore in fase di scrittura menzioni tradizionali"))
							End If
						End If
					End If
				Next

			End If

			'***
			Me.ChiudiTrans()
			connection.Close()
			' As in the other saves, the DataSet is marked accepted only after the commit.
			ds.AcceptChanges()

			Return True

		Catch ex As Exception

			If IsInTrans Then Me.AnnullaTrans()
			If connection IsNot Nothing AndAlso connection.State = ConnectionState.Open Then connection.Close()

			PDB_SalvaMenzioniTradizionali = False

			GestErr(ex, Me, strTmpQuery)
			Exit Function
		End Try
	End Function

	''' <summary>
	''' Same save pattern for TABHHVARI; with bDelete True the article's varieties are only removed.
	''' </summary>
	Public Overridable Function PDB_SalvaVarieta(ByRef ds As DataSet, ByVal strDitta As String, ByVal strCodart As String, ByVal bDelete As Boolean) As Boolean
		PDB_SalvaVarieta = False
		Dim strTmpQuery As String = ""
		Dim strValues As String = ""
		Dim connection As DbConnection = Nothing
		Dim iNumRec As Integer = 0

		Try

			connection = ApriDB()

			ApriTrans(connection)

			'*** Cancellazione preventiva dei dettagli
			strTmpQuery = "DELETE tabhhvari "
			strTmpQuery += String.Format("WHERE codditt = {0} AND vr_codart = {1}", CStrSQL(strDitta), CStrSQL(strCodart))

			iNumRec = Execute(strTmpQuery, connection:=connection)

			If iNumRec = -1 Then
				If IsInTrans Then Me.AnnullaTrans()
				connection.Close()
				Throw New SOLNONEXException(oApp.Tr(Me, 1277912213696871212, "Si è verificato un errore in fase di salvataggio varietà."))
			End If

			If bDelete = False Then
				'*** Insert delle varietà
				strTmpQuery = "INSERT INTO TABHHVARI "
				strTmpQuery += Me.GetQueryInsertField(ds.Tables("TABHHVARI"), "vr_", "", "vr_")

				For Each driTocopy As DataRow In ds.Tables("TABHHVARI").Rows
					If driTocopy.RowState <> DataRowState.Deleted Then

						' Rows without a vr_codhhvr are not inserted.
						If Not IsDBNull(driTocopy.Item("vr_codhhvr")) Then

							strValues = Me.GetQueryInsertValue(ds.Tables("TABHHVARI"), driTocopy, "vr_", "", "vr_")
							iNumRec = Execute(strTmpQuery & " VALUES " & strValues, connection:=connection)

							If iNumRec = -1 Then
								If IsInTrans Then Me.AnnullaTrans()
								connection.Close()
								Throw New SOLNONEXException(oApp.Tr(Me, 1277912213696871212, "Si è verificato un errore in fase di scrittura varietà"))
							End If
						End If
					End If
				Next

			End If

			'***
			Me.ChiudiTrans()
			connection.Close()
			ds.AcceptChanges()

			Return True

		Catch ex As Exception

			If IsInTrans Then Me.AnnullaTrans()
			If connection IsNot Nothing AndAlso connection.State = ConnectionState.Open Then connection.Close()

			PDB_SalvaVarieta = False

			GestErr(ex, Me, strTmpQuery)
			Exit Function
		End Try
	End Function

	''' <summary>
	''' Same save pattern for TABHHPAPR rows.
	''' </summary>
	Public Overridable Function PDB_SalvaPaesiProvenienza(ByRef ds As DataSet, ByVal strDitta As String, ByVal strCodart As String, ByVal bDelete As Boolean) As Boolean
		PDB_SalvaPaesiProvenienza = False
		Dim strTmpQuery As String = ""
		Dim strValues As String = ""
		Dim connection As DbConnection = Nothing
		Dim iNumRec As Integer = 0

		Try

			connection = ApriDB()

			ApriTrans(connection)

			'*** Cancellazione preventiva dei dettagli
			strTmpQuery = "DELETE tabhhpapr "
			strTmpQuery += String.Format("WHERE codditt = {0} AND pp_codart = {1}", CStrSQL(strDitta), CStrSQL(strCodart))

			iNumRec = Execute(strTmpQuery, connection:=connection)

			If iNumRec = -1 Then
				If IsInTrans Then Me.AnnullaTrans()
				connection.Close()
				Throw New SOLNONEXException(oApp.Tr(Me, 1277912213696871212, "Si è verificato un errore in fase di salvataggio paesi provenienza."))
			End If

			If bDelete = False Then
				'*** Insert dei paesi di provenienza
				strTmpQuery = "INSERT INTO TABHHPAPR "
				strTmpQuery += Me.GetQueryInsertField(ds.Tables("TABHHPAPR"), "pp_", "", "pp_")

				For Each driTocopy As DataRow In ds.Tables("TABHHPAPR").Rows
					If driTocopy.RowState <> DataRowState.Deleted Then

						' Rows with a null pp_codhhpp are skipped.
						If Not IsDBNull(driTocopy.Item("pp_codhhpp")) Then

							strValues = Me.GetQueryInsertValue(ds.Tables("TABHHPAPR"), driTocopy, "pp_", "", "pp_")
							iNumRec = Execute(strTmpQuery & " VALUES " & strValues, connection:=connection)

							If iNumRec = -1 Then
								If IsInTrans Then Me.AnnullaTrans()
								connection.Close()
								Throw New SOLNONEXException(oApp.Tr(Me, 1277912213696871212, "Si è verificato un errore in fase di scrittura paesi provenienza"))
							End If
						End If
					End If
				Next

			End If

			'***
			Me.ChiudiTrans()
			connection.Close()
			' Changes are accepted only once the commit above has gone through.
			ds.AcceptChanges()

			Return True

		Catch ex As Exception

			If IsInTrans Then Me.AnnullaTrans()
			If connection IsNot Nothing AndAlso connection.State = ConnectionState.Open Then connection.Close()

			PDB_SalvaPaesiProvenienza = False

			GestErr(ex, Me, strTmpQuery)
			Exit Function
		End Try
	End Function

	''' <summary>
	''' Runs "SELECT NomeCampo as ValoreCampo from NomeTabella where ClausolaWhere" and returns the
	''' first row's value as text. No row or a DBNull value gives "0", an exception gives "", so a
	''' field whose real value is "0" cannot be told apart from no match. ClausolaWhere is inserted
	''' as given, so the caller must supply literals already quoted, as PDB_BloccaChiaveTelematica
	''' does with CStrSQL.
	''' </summary>
	Public Overridable Function PDB_GetCampoTabella(ByVal NomeTabella As String, ByVal NomeCampo As String, ByVal ClausolaWhere As String) As String
		Dim strSQL As String = ""
		Dim rs As DataTable = New DataTable
		Dim Conn As DbConnection = Nothing
		' This "0" default is what callers test for to mean no match.
		Dim ValoreCampo As String = "0"

		Try

			Conn = Me.ApriDB
			' A connection and transaction are opened before the read and are committed and closed
			' after it, and the handler rolls back and closes them.
			Me.ApriTrans(Conn)

			strSQL = "SELECT " & NomeCampo & " as ValoreCampo from " & NomeTabella & " where " & ClausolaWhere
			rs = Me.OpenRecordset(strSQL, connection:=Nothing)

			If rs.Rows.Count > 0 Then
				If IsDBNull(rs.Rows(0).Item("ValoreCampo")) = False Then
					' Only row 0 is read; further matches are ignored.
					ValoreCampo = rs.Rows(0).Item("ValoreCampo").ToString
				End If
			End If

			rs.Clear()

			Me.ChiudiTrans()

			Conn.Close()

			PDB_GetCampoTabella = ValoreCampo

		Catch ex As Exception
			If IsInTrans Then Me.AnnullaTrans()
			If Conn IsNot Nothing Then Conn.Close()
			GestErr(ex, Me, strSQL)
			PDB_GetCampoTabella = ""
			Exit Function
		End Try
	End Function

	''' <summary>
	''' Runs stored procedure spValidazioneArticoloTel for the article and returns its message in
	''' strMessaggio. True means the call completed; whether the article passed has to be read from
	''' the message.
	''' </summary>
	Public Overridable Function PDB_ValidazioneArticolo(ByVal strDitta As String, ByVal strCodart As String, ByRef strMessaggio As String) As Boolean
		PDB_ValidazioneArticolo = False

		Dim strTmpQuery As String = ""
		Dim factory As System.Data.Common.DbProviderFactory = Nothing
		Dim cmdTmp As System.Data.Common.DbCommand = Nothing

		Try

			' The command comes from the DBGI factory, so the procedure runs against that
			' database.
			factory = Me.GetFactory(DBTIPO.DBGI)

			cmdTmp = factory.CreateCommand
			cmdTmp.CommandType = CommandType.StoredProcedure
			cmdTmp.CommandText = "spValidazioneArticoloTel"

			' Company and article codes are sent as fixed-length ANSI strings of 12 and 50
			' characters.
			cmdTmp.Parameters.Add(Me.CreateParam(factory, "@codditt", DbType.AnsiStringFixedLength, 12, strDitta))
			cmdTmp.Parameters.Add(Me.CreateParam(factory, "@codart", DbType.AnsiStringFixedLength, 50, strCodart))
			' @risultato is InputOutput, sent as "" with room for 8000 characters; its value after
			' ExecuteSP becomes strMessaggio.
			Dim dbParam As DbParameter = Me.CreateParam(factory, "@risultato", DbType.AnsiString, 8000, "")
			dbParam.Direction = ParameterDirection.InputOutput
			cmdTmp.Parameters.Add(dbParam)

			ExecuteSP(cmdTmp)
			strMessaggio = NTSCStr(dbParam.Value)

			PDB_ValidazioneArticolo = True

		Catch ex As Exception
			' On failure strMessaggio keeps the value passed in, since it is assigned only after
			' ExecuteSP returns.
			PDB_ValidazioneArticolo = False
			GestErr(ex, Me, strTmpQuery)
			Exit Function
		End Try
	End Function


	''' <summary>
	''' Reads the activation key rows from regedit into dsChiave: table ACTKEY for the given PC and
	''' profile, and table ACTKEY15 for the profile-wide entry stored under re_pc '*'. True means
	''' both reads ran; empty tables still count as success.
	''' </summary>
	Public Function GetActkey(ByVal NomeProfilo As String, ByVal NomePC As String, ByRef dsChiave As DataSet) As Boolean

		Dim strTmpQuery As String = ""

		Try
			'Lettura chiave del PC
			strTmpQuery = String.Format("SELECT * FROM regedit WHERE re_pc = {0} AND re_profil = {1} AND re_detail = 'ActKey'", CStrSQL(NomePC), CStrSQL(NomeProfilo))
			dsChiave = OpenRecordset(strTmpQuery, DBTIPO.DBTRX, "ACTKEY", Nothing)

			'Lettura chiave valida per tutti i PC del profilo
			strTmpQuery = String.Format("SELECT * FROM regedit WHERE re_pc = '*' AND re_profil = {0} AND re_detail = 'ActKey15gradi'", CStrSQL(NomeProfilo))
			' dsChiave from the first read is passed back in, so both tables end up in the same
			' DataSet.
			dsChiave = OpenRecordset(strTmpQuery, DBTIPO.DBTRX, "ACTKEY15", dsChiave)
			Return True
		Catch ex As Exception
			GestErr(ex, Me, strTmpQuery)
			Return False
		End Try

	End Function


End Class
