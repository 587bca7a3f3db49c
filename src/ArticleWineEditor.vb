''' <summary>
''' Extends the CLEMGARTI article editor with wine fields on the article row. Each Before handler
''' upper-cases a code and looks it up through oCldArti, then either writes the found text into a
''' matching xx_ column or restores the old value and raises a message; After handlers cascade
''' dependent fields. Four dsShared tables (TABHHPREN, TABHHMETR, TABHHVARI, TABHHPAPR) get change
''' handlers that set bHasChanges and per-table flags, skip unchanged cells via strPrevCelValue and
''' dispatch per column by reflection. Salva runs the base save, then those tables, then a
''' validation. TestPreSalva first checks the telematic key built by PDB_CalcolaChiaveArticolo.
''' </summary>
Public Class ArticleWineEditor
    Inherits CLEMGARTI

    Public PDB_SoloAccise As Boolean = True

    Public _oClhArti As WineArticleStore
    ''' <summary>
    ''' Store used for the wine-specific calls: PDB_LeggiVitigno, the PDB_Salva... methods, the
    ''' telematic checks and the per-column lookups of the secondary tables. The article-row code
    ''' lookups go through oCldArti instead.
    ''' </summary>
    Public Property oClhArti() As WineArticleStore
        Get
            ' While the field is empty, the first read copies in the object held by oCldArti, so
            ' by default both names reach the same store. A value assigned through the setter or
            ' the public field replaces it, and the two can then differ.
            If _oClhArti Is Nothing Then
                _oClhArti = Me.oCldArti
            End If

            Return _oClhArti
        End Get
        Set(ByVal Value As WineArticleStore)
            _oClhArti = Value
        End Set
    End Property

    ''' <summary>
    ''' Nullable so that "never set" can be told apart from False. AfterColUpdatePraticheEnologiche
    ''' and PDB_PraticheEnologicheRipristina write this field directly, bypassing the property.
    ''' </summary>
    Private bPraticheEnologicheHasChanges_P As Boolean?
    ''' <summary>
    ''' Reports whether a TABHHPREN cell was changed since the last restore; a flag that was never
    ''' set reads as False.
    ''' </summary>
    Public Property PraticheEnologicheRecordIsChanged() As Boolean
        Get
            If Not Me.bPraticheEnologicheHasChanges_P.HasValue Then Return False
            Return Me.bPraticheEnologicheHasChanges_P.Value
        End Get
        Set(ByVal value As Boolean)
            ' Writes when the flag is unset or the value differs, and skips a same-value write, so
            ' after any set the flag holds the assigned value.
            If Not Me.bPraticheEnologicheHasChanges_P.HasValue OrElse value <> Me.bPraticheEnologicheHasChanges_P Then Me.bPraticheEnologicheHasChanges_P = value
        End Set
    End Property

    Private bMenzioniTradizionaliHasChanges_P As Boolean?
    ''' <summary>
    ''' Set to True by AfterColUpdateMenzioniTradizionali and reset by
    ''' PDB_MenzioniTradizionaliRipristina; reading and writing follow the TABHHPREN flag above.
    ''' </summary>
    Public Property MenzioniTradizionaliRecordIsChanged() As Boolean
        Get
            If Not Me.bMenzioniTradizionaliHasChanges_P.HasValue Then Return False
            Return Me.bMenzioniTradizionaliHasChanges_P.Value
        End Get
        Set(ByVal value As Boolean)
            If Not Me.bMenzioniTradizionaliHasChanges_P.HasValue OrElse value <> Me.bMenzioniTradizionaliHasChanges_P Then Me.bMenzioniTradizionaliHasChanges_P = value
        End Set
    End Property

    Private bVarietaHasChanges_P As Boolean?
    ''' <summary>
    ''' Set to True by AfterColUpdateVarieta and reset by PDB_VarietaRipristina; same read and write
    ''' rules as the other table flags.
    ''' </summary>
    Public Property VarietaRecordIsChanged() As Boolean
        Get
            If Not Me.bVarietaHasChanges_P.HasValue Then Return False
            Return Me.bVarietaHasChanges_P.Value
        End Get
        Set(ByVal value As Boolean)
            If Not Me.bVarietaHasChanges_P.HasValue OrElse value <> Me.bVarietaHasChanges_P Then Me.bVarietaHasChanges_P = value
        End Set
    End Property

    Private bPaesiProvenienzaHasChanges_P As Boolean?
    ''' <summary>
    ''' Set to True by AfterColUpdatePaesiProvenienza and reset by PDB_PaesiProvenienzaRipristina;
    ''' same read and write rules as the other table flags.
    ''' </summary>
    Public Property PaesiProvenienzaRecordIsChanged() As Boolean
        Get
            If Not Me.bPaesiProvenienzaHasChanges_P.HasValue Then Return False
            Return Me.bPaesiProvenienzaHasChanges_P.Value
        End Get
        Set(ByVal value As Boolean)
            If Not Me.bPaesiProvenienzaHasChanges_P.HasValue OrElse value <> Me.bPaesiProvenienzaHasChanges_P Then Me.bPaesiProvenienzaHasChanges_P = value
        End Set
    End Property

    ''' <summary>
    ''' Validates the category code and fills both its description (xx_hhcodcategoria) and its unit
    ''' (xx_hhunmiscate). VERIFICAUM is raised with "|" on both the cleared path and the accepted
    ''' path; a rejected code raises only the error message.
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhcodcategoria(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sDatiUm As String = ""
        Try

            'eseguo il gestisco manualmente new event args con VERIFICAUM prima della valitaizone della categoria
            If CommonUtils.NTSCStr(e.ProposedValue) = "" Then
                ' A blank or null entry is stored as an empty string and both derived columns are
                ' cleared, without any lookup.
                e.ProposedValue = ""
                e.Row("xx_hhcodcategoria") = ""
                e.Row("xx_hhunmiscate") = ""
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("VERIFICAUM", "|"))
                Exit Sub
            End If

            ' Codes are stored upper-case, so "a1" is looked up and saved as "A1".
            e.ProposedValue = UCase(CommonUtils.NTSCStr(e.ProposedValue))

            Dim dttTabelle As New DataTable
            ' ValCodiceDb fills sDatiUm with the text later written to xx_hhcodcategoria, and
            ' fills dttTabelle with the found record. A False result means the code was not found
            ' in TABHHCT for strDittaCorrente.
            If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHCT", "S", sDatiUm, dttTabelle, "", "", "") Then
                ' During ColumnChanging the row still holds the previous value. Putting it back
                ' into ProposedValue turns the edit into a no-op instead of storing the rejected
                ' code.
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Categoria inesistente."))
                Exit Sub
            End If

            e.Row("xx_hhcodcategoria") = sDatiUm
            ' Reads the first row of the lookup result, so a successful lookup is expected to
            ' leave at least one row in dttTabelle. The unit is stored lower-case, e.g. "LT"
            ' becomes "lt".
            e.Row("xx_hhunmiscate") = CommonUtils.NTSCStr(dttTabelle.Rows(0)("tb_unmis")).ToLower

            'gestisco manualmente new event args con VERIFICAUM dopo la valitaizone della categoria
            Me.ThrowRemoteEvent(New SOLNONEXEventArgs("VERIFICAUM", "|"))

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Runs after every accepted category change, including a cleared one, and only raises
    ''' VISUAVINIF; whatever reacts to it lives with the receiver.
    ''' </summary>
    Public Overridable Sub AfterColUpdate_ar_hhcodcategoria(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Try

            Me.ThrowRemoteEvent(New SOLNONEXEventArgs("VISUAVINIF", "|"))

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Same shape as the category handler, shared by the string code handlers below. A blank value
    ''' clears the xx_ description and exits. Otherwise the code is upper-cased and checked in its
    ''' table (TABHHAC here), and the found text goes to the xx_ column. An unknown code restores
    ''' the old value and raises a message.
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhattocert(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sSelect As String = ""
        Try

            If CommonUtils.NTSCStr(e.ProposedValue) = "" Then
                e.ProposedValue = ""
                e.Row("xx_hhattocert") = ""
                Exit Sub
            End If

            e.ProposedValue = UCase(CommonUtils.NTSCStr(e.ProposedValue))

            ' No DataTable is requested here; only the text result in sSelect is used.
            If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHAC", "S", sSelect, Nothing, "", "", "") Then
                ' The row still carries the old code during ColumnChanging, so this cancels the
                ' edit.
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Atto/certificato inesistente."))
                Exit Sub
            End If

            e.Row("xx_hhattocert") = sSelect

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Checks TABHHCL. AfterColUpdate_ar_hhcoddopigp also writes this column, taking the first
    ''' character of the DOP/IGP code.
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhcodclassificazione(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sSelect As String = ""
        Try

            If CommonUtils.NTSCStr(e.ProposedValue) = "" Then
                e.ProposedValue = ""
                e.Row("xx_hhcodclassificazione") = ""
                Exit Sub
            End If

            e.ProposedValue = UCase(CommonUtils.NTSCStr(e.ProposedValue))

            If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHCL", "S", sSelect, Nothing, "", "", "") Then
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Classificazione inesistente."))
                Exit Sub
            End If

            e.Row("xx_hhcodclassificazione") = sSelect

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Validates the DOP/IGP code in TABHHDI and writes its description to xx_hhcodDOPIGP. Once
    ''' accepted, AfterColUpdate_ar_hhcoddopigp derives several other columns from fixed positions
    ''' inside it.
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhcoddopigp(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sSelect As String = ""
        Try

            If CommonUtils.NTSCStr(e.ProposedValue) = "" Then
                e.ProposedValue = ""
                e.Row("xx_hhcodDOPIGP") = ""
                Exit Sub
            End If

            e.ProposedValue = UCase(CommonUtils.NTSCStr(e.ProposedValue))

            If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHDI", "S", sSelect, Nothing, "", "", "") Then
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Codice DOP/IGP inesistente."))
                Exit Sub
            End If

            e.Row("xx_hhcodDOPIGP") = sSelect

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Derives columns from character positions of the accepted code: position 0 into
    ''' ar_hhcodclassificazione and position 8 into ar_hhcodcolore. Position 13, together with
    ''' ar_hhcodcategoria, selects ar_hhcodtenorezucchero. ar_hhprovenienza is set to "01" for any
    ''' non-empty code.
    ''' </summary>
    Public Overridable Sub AfterColUpdate_ar_hhcoddopigp(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Try

            ' A cleared code leaves all previously derived columns untouched.
            If CommonUtils.NTSCStr(e.Row("ar_hhcoddopigp")) = "" Then Exit Sub
            Dim strCodDOPIGP As String = CommonUtils.NTSCStr(e.Row("ar_hhcoddopigp"))

            e.Row("ar_hhprovenienza") = "01"
            ' A code shorter than 14 characters makes one of these Substring calls throw and the
            ' catch reports it. Columns assigned before the failing call keep their new values.
            e.Row("ar_hhcodclassificazione") = strCodDOPIGP.Substring(0, 1)
            e.Row("ar_hhcodcolore") = strCodDOPIGP.Substring(8, 1)

            ' Proposta con richiesta n. 1000297
            Select Case strCodDOPIGP.Substring(13, 1)
                ' Worked example: character 13 is "A" and ar_hhcodcategoria is "25", so the second
                ' test matches and ar_hhcodtenorezucchero becomes "1". With category "22" it would
                ' become "31". A category that none of the tests lists leaves the column
                ' unchanged.
                Case "A"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "20" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "21" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "23" Then e.Row("ar_hhcodtenorezucchero") = "11"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "24" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "25" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "26" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "27" Then e.Row("ar_hhcodtenorezucchero") = "1"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "28" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "29" Then e.Row("ar_hhcodtenorezucchero") = "21"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "22" Then e.Row("ar_hhcodtenorezucchero") = "31"

                ' "B" has no rule for category "22", so such an article keeps its current
                ' ar_hhcodtenorezucchero.
                Case "B"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "20" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "21" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "23" Then e.Row("ar_hhcodtenorezucchero") = "12"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "24" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "25" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "26" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "27" Then e.Row("ar_hhcodtenorezucchero") = "6"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "28" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "29" Then e.Row("ar_hhcodtenorezucchero") = "22"

                ' "C" sets no value for categories 24 to 27, so those keep their current
                ' ar_hhcodtenorezucchero.
                Case "C"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "20" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "21" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "23" Then e.Row("ar_hhcodtenorezucchero") = "13"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "28" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "29" Then e.Row("ar_hhcodtenorezucchero") = "23"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "22" Then e.Row("ar_hhcodtenorezucchero") = "32"

                Case "D"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "20" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "21" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "23" Then e.Row("ar_hhcodtenorezucchero") = "14"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "24" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "25" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "26" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "27" Then e.Row("ar_hhcodtenorezucchero") = "7"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "28" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "29" Then e.Row("ar_hhcodtenorezucchero") = "24"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "22" Then e.Row("ar_hhcodtenorezucchero") = "33"

                ' "E" assigns exactly the same values as "D" for every category group.
                Case "E"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "20" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "21" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "23" Then e.Row("ar_hhcodtenorezucchero") = "14"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "24" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "25" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "26" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "27" Then e.Row("ar_hhcodtenorezucchero") = "7"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "28" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "29" Then e.Row("ar_hhcodtenorezucchero") = "24"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "22" Then e.Row("ar_hhcodtenorezucchero") = "33"

                Case "F"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "24" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "25" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "26" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "27" Then e.Row("ar_hhcodtenorezucchero") = "2"

                Case "G"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "24" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "25" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "26" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "27" Then e.Row("ar_hhcodtenorezucchero") = "3"

                Case "H"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "24" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "25" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "26" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "27" Then e.Row("ar_hhcodtenorezucchero") = "4"

                Case "I"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "24" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "25" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "26" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "27" Then e.Row("ar_hhcodtenorezucchero") = "5"

                Case "L"
                    If CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "24" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "25" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "26" Or CommonUtils.NTSCStr(e.Row("ar_hhcodcategoria")) = "27" Then e.Row("ar_hhcodtenorezucchero") = "6"

                ' "X" is the one letter that clears the column whatever the category. Letters not
                ' listed in this Select Case change nothing.
                Case "X"
                    e.Row("ar_hhcodtenorezucchero") = ""

            End Select

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Checks TABHHPR. AfterColUpdate_ar_hhcoddopigp sets this column to "01" directly.
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhprovenienza(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sSelect As String = ""
        Try

            If CommonUtils.NTSCStr(e.ProposedValue) = "" Then
                e.ProposedValue = ""
                e.Row("xx_hhprovenienza") = ""
                Exit Sub
            End If

            e.ProposedValue = UCase(CommonUtils.NTSCStr(e.ProposedValue))

            If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHPR", "S", sSelect, Nothing, "", "", "") Then
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Provenienza inesistente."))
                Exit Sub
            End If

            e.Row("xx_hhprovenienza") = sSelect

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Checks TABHHSZ and writes to xx_hhcodsottozona, with the same blank, accept and reject paths
    ''' as above.
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhcodsottozona(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sSelect As String = ""
        Try
            If CommonUtils.NTSCStr(e.ProposedValue) = "" Then
                e.ProposedValue = ""
                e.Row("xx_hhcodsottozona") = ""
                Exit Sub
            End If

            e.ProposedValue = UCase(CommonUtils.NTSCStr(e.ProposedValue))

            If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHSZ", "S", sSelect, Nothing, "", "", "") Then
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Codice Sottozona inesistente."))
                Exit Sub
            End If

            e.Row("xx_hhcodsottozona") = sSelect

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Only upper-cases the certificate number, with no lookup; a DBNull proposal becomes an empty
    ''' string through ToString.
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhnumcertdop(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Try
            e.ProposedValue = e.ProposedValue.ToString.ToUpper

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Checks TABHHVG and writes to xx_hhcodvigna.
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhcodvigna(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sSelect As String = ""
        Try
            If CommonUtils.NTSCStr(e.ProposedValue) = "" Then
                e.ProposedValue = ""
                e.Row("xx_hhcodvigna") = ""
                Exit Sub
            End If

            e.ProposedValue = UCase(CommonUtils.NTSCStr(e.ProposedValue))

            If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHVG", "S", sSelect, Nothing, "", "", "") Then
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Codice vigna inesistente."))
                Exit Sub
            End If

            e.Row("xx_hhcodvigna") = sSelect

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Checks TABHHBI and writes to xx_hhcodbiologico.
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhcodbiologico(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sSelect As String = ""
        Try

            If CommonUtils.NTSCStr(e.ProposedValue) = "" Then
                e.ProposedValue = ""
                e.Row("xx_hhcodbiologico") = ""
                Exit Sub
            End If

            e.ProposedValue = UCase(CommonUtils.NTSCStr(e.ProposedValue))

            If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHBI", "S", sSelect, Nothing, "", "", "") Then
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Codice biologico inesistente."))
                Exit Sub
            End If

            e.Row("xx_hhcodbiologico") = sSelect

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Checks TABHHTZ. The values assigned by AfterColUpdate_ar_hhcoddopigp end up in this same
    ''' column.
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhcodtenorezucchero(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sSelect As String = ""
        Try

            If CommonUtils.NTSCStr(e.ProposedValue) = "" Then
                e.ProposedValue = ""
                e.Row("xx_hhcodtenorezucchero") = ""
                Exit Sub
            End If

            e.ProposedValue = UCase(CommonUtils.NTSCStr(e.ProposedValue))

            If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHTZ", "S", sSelect, Nothing, "", "", "") Then
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Tenore zucchero inesistente."))
                Exit Sub
            End If

            e.Row("xx_hhcodtenorezucchero") = sSelect

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Checks TABHHSF and writes to xx_hhcodstatofisico.
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhcodstatofisico(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sSelect As String = ""
        Try

            If CommonUtils.NTSCStr(e.ProposedValue) = "" Then
                e.ProposedValue = ""
                e.Row("xx_hhcodstatofisico") = ""
                Exit Sub
            End If

            e.ProposedValue = UCase(CommonUtils.NTSCStr(e.ProposedValue))

            If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHSF", "S", sSelect, Nothing, "", "", "") Then
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Stato fisico inesistente."))
                Exit Sub
            End If

            e.Row("xx_hhcodstatofisico") = sSelect

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Checks TABHHEB and writes to xx_hhcodebacchus.
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhcodebacchus(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sSelect As String = ""
        Try

            If CommonUtils.NTSCStr(e.ProposedValue) = "" Then
                e.ProposedValue = ""
                e.Row("xx_hhcodebacchus") = ""
                Exit Sub
            End If

            e.ProposedValue = UCase(CommonUtils.NTSCStr(e.ProposedValue))

            If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHEB", "S", sSelect, Nothing, "", "", "") Then
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Codice E-Bacchus inesistente."))
                Exit Sub
            End If

            e.Row("xx_hhcodebacchus") = sSelect

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Checks TABHHZV and writes to xx_hhcodzonaviticola.
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhcodzonaviticola(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sSelect As String = ""
        Try

            If CommonUtils.NTSCStr(e.ProposedValue) = "" Then
                e.ProposedValue = ""
                e.Row("xx_hhcodzonaviticola") = ""
                Exit Sub
            End If

            e.ProposedValue = UCase(CommonUtils.NTSCStr(e.ProposedValue))

            If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHZV", "S", sSelect, Nothing, "", "", "") Then
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Codice Zona viticola inesistente."))
                Exit Sub
            End If

            e.Row("xx_hhcodzonaviticola") = sSelect

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Checks TABHHCO. AfterColUpdate_ar_hhcoddopigp fills this column from character 8 of the
    ''' DOP/IGP code.
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhcodcolore(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sSelect As String = ""
        Try

            If CommonUtils.NTSCStr(e.ProposedValue) = "" Then
                e.ProposedValue = ""
                e.Row("xx_hhcodcolore") = ""
                Exit Sub
            End If

            e.ProposedValue = UCase(CommonUtils.NTSCStr(e.ProposedValue))

            If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHCO", "S", sSelect, Nothing, "", "", "") Then
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Codice colore inesistente."))
                Exit Sub
            End If

            e.Row("xx_hhcodcolore") = sSelect

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub
    ''' <summary>
    ''' Numeric variant of the pattern. Zero, or anything NTSCInt turns into 0, stores 0 and clears
    ''' xx_hhcodcols. A non-zero code is checked in TABHHCV without upper-casing, and a rejected
    ''' code restores the old value with the short message "Colore".
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhcodcols(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sSelect As String = ""
        Try

            ' Test on the integer form, so a blank or null proposal is stored as 0 rather than as
            ' an empty string.
            If CommonUtils.NTSCInt(e.ProposedValue) = 0 Then
                e.ProposedValue = 0
                e.Row("xx_hhcodcols") = ""
                Exit Sub
            End If


            If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHCV", "S", sSelect, Nothing, "", "", "") Then
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Colore"))
                Exit Sub
            End If

            e.Row("xx_hhcodcols") = sSelect

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub
    ''' <summary>
    ''' Numeric variant checked in TABHHCN with the flag "N" instead of "S".
    ''' AfterColUpdate_ar_hhtipoart resets this column to 0 when the type is not "V".
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhcodcont(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sSelect As String = ""
        Try

            If CommonUtils.NTSCInt(e.ProposedValue) = 0 Then
                e.ProposedValue = 0
                e.Row("xx_hhcodcont") = ""
                Exit Sub
            End If

            If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHCN", "N", sSelect, Nothing, "", "", "") Then
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Codice contenitore inesistente"))
                Exit Sub
            End If

            e.Row("xx_hhcodcont") = sSelect

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub
    ''' <summary>
    ''' Numeric variant that validates through oClhArti.PDB_LeggiVitigno instead of ValCodiceDb. The
    ''' code is converted with NTSCShort, and the found text comes back in sSelect.
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhcodviti(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sSelect As String = ""
        Try

            If CommonUtils.NTSCInt(e.ProposedValue) = 0 Then
                e.ProposedValue = 0
                e.Row("xx_hhcodviti") = ""
                Exit Sub
            End If


            If Not Me.oClhArti.PDB_LeggiVitigno(strDittaCorrente, CommonUtils.NTSCShort(e.ProposedValue), 1, sSelect) Then
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Codice vitigno inesistente"))
                Exit Sub
            End If

            e.Row("xx_hhcodviti") = sSelect

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub
    ''' <summary>
    ''' Numeric variant on TABHHCD with flag "N". AfterColUpdate_ar_hhtipoart zeros this column when
    ''' the type is not "S".
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhcoddenom(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sSelect As String = ""
        Try

            If CommonUtils.NTSCInt(e.ProposedValue) = 0 Then
                e.ProposedValue = 0
                e.Row("xx_hhcoddenom") = ""
                Exit Sub
            End If


            If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHCD", "N", sSelect, Nothing, "", "", "") Then
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Codice denominazione inesistente"))
                Exit Sub
            End If

            e.Row("xx_hhcoddenom") = sSelect

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub
    ''' <summary>
    ''' Numeric variant on TABHHCR with flag "N", also zeroed by AfterColUpdate_ar_hhtipoart when
    ''' the type is not "S".
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhcodregione(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sSelect As String = ""
        Try

            If CommonUtils.NTSCInt(e.ProposedValue) = 0 Then
                e.ProposedValue = 0
                e.Row("xx_hhcodregione") = ""
                Exit Sub
            End If


            If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHCR", "N", sSelect, Nothing, "", "", "") Then
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Codice Regione inesistente"))
                Exit Sub
            End If

            e.Row("xx_hhcodregione") = sSelect

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub
    ''' <summary>
    ''' Looks the entered code up in ARTICO rather than in a TABHH table; otherwise the same flow as
    ''' the string code handlers.
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhartsupero(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sSelect As String = ""
        Try

            If CommonUtils.NTSCStr(e.ProposedValue) = "" Then
                e.ProposedValue = ""
                e.Row("xx_hhartsupero") = ""
                Exit Sub
            End If

            e.ProposedValue = UCase(CommonUtils.NTSCStr(e.ProposedValue))

            If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "ARTICO", "S", sSelect, Nothing, "", "", "") Then
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Articolo supero DOC inesistente."))
                Exit Sub
            End If

            e.Row("xx_hhartsupero") = sSelect

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub
    ''' <summary>
    ''' Checks TABHHMP. The description column is written as xx_hhmetodoPE, with a different casing
    ''' from the data column.
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhmetodope(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sSelect As String = ""
        Try

            If CommonUtils.NTSCStr(e.ProposedValue) = "" Then
                e.ProposedValue = ""
                e.Row("xx_hhmetodoPE") = ""
                Exit Sub
            End If

            e.ProposedValue = UCase(CommonUtils.NTSCStr(e.ProposedValue))

            If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHMP", "S", sSelect, Nothing, "", "", "") Then
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Codice Metodo PE inesistente."))
                Exit Sub
            End If

            e.Row("xx_hhmetodoPE") = sSelect

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub
    ''' <summary>
    ''' Checks TABHHTR and writes to xx_hhtrattamento.
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhtrattamento(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sSelect As String = ""
        Try

            If CommonUtils.NTSCStr(e.ProposedValue) = "" Then
                e.ProposedValue = ""
                e.Row("xx_hhtrattamento") = ""
                Exit Sub
            End If

            e.ProposedValue = UCase(CommonUtils.NTSCStr(e.ProposedValue))

            If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHTR", "S", sSelect, Nothing, "", "", "") Then
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", "Codice Trattamento inesistente."))
                Exit Sub
            End If

            e.Row("xx_hhtrattamento") = sSelect

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Two-stage check: a character filter first, then a DISTBAS lookup. Unlike the other handlers,
    ''' no xx_ description column is written.
    ''' </summary>
    Public Overridable Sub BeforeColUpdate_ar_hhcoddbvuotiforn(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Try
            ' A value containing an apostrophe or a pipe, e.g. "AB|1", is rejected outright and
            ' the old value is restored.
            If Trim(CommonUtils.NTSCStr(e.ProposedValue)) <> "" And (InStr(CommonUtils.NTSCStr(e.ProposedValue), "'") <> 0 Or InStr(CommonUtils.NTSCStr(e.ProposedValue), "|") <> 0) Then
                e.ProposedValue = e.Row(e.Column.ColumnName)
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", Me.oApp.Tr(Me, 128557402032095452, "Il Codice distinta base non può contenere apici semplici ed il carattere | (pipe).")))
            Else
                e.ProposedValue = UCase(CommonUtils.NTSCStr(e.ProposedValue))
                Dim sDato2 As String = "", dttDati As DataTable = Nothing
                ' A blank value also reaches this branch, because the first test requires a
                ' non-blank value. It is upper-cased and looked up in DISTBAS like any other code.
                If Not Me.oCldArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "DISTBAS", "S", sDato2, dttDati, "", "", "") Then
                    e.ProposedValue = e.Row(e.Column.ColumnName)
                    Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", Me.oApp.Tr(Me, 128734634581281849, "Non esiste distinta base per questo articolo")))
                End If
            End If

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Turning ar_hhstarmcr on forces ar_hhstarmaf on; turning it off leaves ar_hhstarmaf as it
    ''' was.
    ''' </summary>
    Public Overridable Sub AfterColUpdate_ar_hhstarmcr(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Try

            If CommonUtils.NTSCStr(e.Row("ar_hhstarmcr")) = "S" Then
                e.Row("ar_hhstarmaf") = "S"
            End If

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps ar_hhcpa in step with ar_hhtipovino: "T" pairs with "W200", "S" with "W300", and "N"
    ''' clears either of them.
    ''' </summary>
    Public Overridable Sub AfterColUpdate_ar_hhtipovino(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Try

            ' Only an empty value or the other type's default is replaced, so any other code
            ' survives a type change. For example, switching from "S" to "T" turns "W300" into
            ' "W200".
            If CommonUtils.NTSCStr(e.Row("ar_hhtipovino")) = "T" And (CommonUtils.NTSCStr(e.Row("ar_hhcpa")) = "" Or CommonUtils.NTSCStr(e.Row("ar_hhcpa")) = "W300") Then
                e.Row("ar_hhcpa") = "W200"
            End If

            If CommonUtils.NTSCStr(e.Row("ar_hhtipovino")) = "S" And (CommonUtils.NTSCStr(e.Row("ar_hhcpa")) = "" Or CommonUtils.NTSCStr(e.Row("ar_hhcpa")) = "W200") Then
                e.Row("ar_hhcpa") = "W300"
            End If

            ' For "N" only the two defaults are cleared; any other value of ar_hhcpa stays.
            If CommonUtils.NTSCStr(e.Row("ar_hhtipovino")) = "N" And (CommonUtils.NTSCStr(e.Row("ar_hhcpa")) = "W200" Or CommonUtils.NTSCStr(e.Row("ar_hhcpa")) = "W300") Then
                e.Row("ar_hhcpa") = ""
            End If

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the columns that do not apply to the new ar_hhtipoart, in four independent groups, so
    ''' one type can trigger several groups. Type "A" keeps ar_hhvuoto but resets the "S" group, the
    ''' "V" group and the V/F/S group. Type "F" resets the "S", "A" and "V" groups and keeps
    ''' ar_hhgradalc, ar_hhannata and the rest of the last group.
    ''' </summary>
    Public Overridable Sub AfterColUpdate_ar_hhtipoart(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Try

            ' Group kept only by type "S": numeric columns go to 0, flags to "N" and texts to "".
            If CommonUtils.NTSCStr(e.Row("ar_hhtipoart")) <> "S" Then
                e.Row("ar_hhmetodospu") = ""
                e.Row("ar_hhnaturaspu") = ""
                e.Row("ar_hhgradalcpot") = 0
                e.Row("ar_hhcodcols") = 0
                e.Row("ar_hhcoddenom") = 0
                e.Row("ar_hhcodregione") = 0
                e.Row("ar_hhstarimb") = "N"
                e.Row("ar_hhstarmaf") = "N"
                e.Row("ar_hhstarmcr") = "N"
            End If

            ' Only type "A" keeps ar_hhvuoto; every other type sets it to "N".
            If CommonUtils.NTSCStr(e.Row("ar_hhtipoart")) <> "A" Then
                e.Row("ar_hhvuoto") = "N"
            End If

            ' Only type "V" keeps these columns.
            If CommonUtils.NTSCStr(e.Row("ar_hhtipoart")) <> "V" Then
                e.Row("ar_hhcodconf") = ""
                e.Row("ar_hhcodcont") = 0
                e.Row("ar_hhlitri") = 0
                e.Row("ar_hhvalorizz") = "N"
                e.Row("ar_hhstampadaa") = "N"
            End If

            ' Like "[VFS]" is a single-character pattern, so only the exact values "V", "F" or "S"
            ' keep this group; an empty type or "VF" clears it.
            If CommonUtils.NTSCStr(e.Row("ar_hhtipoart")) Like "[VFS]" = False Then
                e.Row("ar_hhgradalc") = 0
                e.Row("ar_hhannata") = 0
                e.Row("ar_hhcodviti") = 0
                e.Row("ar_hhcpa") = ""
                e.Row("ar_hhtaric") = ""
                e.Row("ar_hhcadd") = ""
            End If

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Fired by the TABHHPREN RowDeleted event. A deletion marks the article changed through
    ''' bHasChanges but leaves the per-table flag as it was.
    ''' </summary>
    Public Overridable Sub AfterRowDeletedPraticheEnologiche(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs)
        If e.Action = DataRowAction.Delete Then
            bHasChanges = True
        End If
    End Sub

    ''' <summary>
    ''' Same as the TABHHPREN deletion handler, for TABHHMETR rows.
    ''' </summary>
    Public Overridable Sub AfterRowDeletedMenzioniTradizionali(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs)
        If e.Action = DataRowAction.Delete Then
            bHasChanges = True
        End If
    End Sub

    ''' <summary>
    ''' Same as the TABHHPREN deletion handler, for TABHHVARI rows.
    ''' </summary>
    Public Overridable Sub AfterRowDeletedVarieta(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs)
        If e.Action = DataRowAction.Delete Then
            bHasChanges = True
        End If
    End Sub

    ''' <summary>
    ''' Same as the TABHHPREN deletion handler, for TABHHPAPR rows.
    ''' </summary>
    Public Overridable Sub AfterRowDeletedPaesiProvenienza(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs)
        If e.Action = DataRowAction.Delete Then
            bHasChanges = True
        End If
    End Sub

    ''' <summary>
    ''' ColumnChanged handler for TABHHPREN, paired with BeforeColUpdatePraticheEnologiche. If that
    ''' handler left a marker for this column, the cell was not really changed and only the marker
    ''' is removed. Otherwise the change is recorded and passed on.
    ''' </summary>
    Public Overridable Sub AfterColUpdatePraticheEnologiche(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Try
            ' The marker is the upper-case column name plus ";", e.g. "PE_CODHHPE;". Remove
            ' deletes exactly that many characters at the position where it was found.
            If strPrevCelValue.IndexOf(e.Column.ColumnName.ToUpper & ";") > -1 Then
                'vuol dire che la cella  e` passata attraverso il beforecol ma senza modifiche(il proposed=old) quindi quel flag ora va levato da PrevCelValue
                strPrevCelValue = strPrevCelValue.Remove(strPrevCelValue.IndexOf(e.Column.ColumnName.ToUpper & ";"), e.Column.ColumnName.ToUpper.Length + 1)
            Else
                ' Both the article-wide flag and this table's flag are raised. GRIAGG then carries
                ' "table§column", e.g. "TABHHPREN§pe_codhhpe".
                bHasChanges = True
                bPraticheEnologicheHasChanges_P = True
                'Routines standard dell'engine per la gestione delle celle identificate
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("GRIAGG", e.Column.Table.TableName & "§" & e.Column.ColumnName))
                ' Ends any edit still open on the row before the per-column method runs.
                e.Row.EndEdit()
                Dim strCod As String = "AfterColUpdatePraticheEnologiche_" & e.Column.ColumnName.ToLower
                ' Looks for a public method named after the column, e.g.
                ' "AfterColUpdatePraticheEnologiche_pe_codhhpe". Type.GetMethod(String) finds only
                ' public members. A missing method is skipped, and a subclass can supply one.
                Dim mInfo As System.Reflection.MethodInfo = Me.GetType().GetMethod(strCod)
                If Not mInfo Is Nothing Then mInfo.Invoke(Me, New Object() {sender, e})
            End If
        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' ColumnChanging handler for TABHHPREN. An unchanged value only leaves the strPrevCelValue
    ''' marker. Otherwise a new row is stamped with the article and strDittaCorrente,
    ''' CheckCellaShort vets the cell, and a column-specific public method is invoked by reflection.
    ''' </summary>
    Public Overridable Sub BeforeColUpdatePraticheEnologiche(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sTable As String = ""
        Try
            ' Compared as strings through ValoriUguali. The marker is assigned, not appended, so
            ' it replaces any marker still pending for another column.
            If CommonUtils.ValoriUguali(e.ProposedValue.ToString(), e.Row(e.Column.ColumnName).ToString()) Then
                'if the old and proposed values are equal
                strPrevCelValue = e.Column.ColumnName.ToUpper & ";"
                Exit Sub
            End If

            ' A new row starts with a DBNull pe_codart. The first edit of another column fills
            ' pe_codart from dtrArtiRow and codditt from strDittaCorrente, and blanks pe_codhhpe
            ' unless that is the column being edited. These assignments raise their own column
            ' events, which re-enter these handlers.
            If e.Column.ColumnName <> "pe_codart" Then
                ' In a single-line If, every statement after Then, including the nested If, runs
                ' only when pe_codart is DBNull.
                If IsDBNull(e.Row("pe_codart")) Then e.Row("pe_codart") = CommonUtils.NTSCStr(dtrArtiRow("ar_codart")) : e.Row("codditt") = strDittaCorrente : If e.Column.ColumnName <> "pe_codhhpe" Then e.Row("pe_codhhpe") = ""
            End If

            ' A failed check becomes a SOLNONEXException carrying sTable as its message. The catch
            ' below hands it to GestErr, and the per-column method is not reached.
            If Not CommonUtils.CheckCellaShort(e, sTable) Then Throw New SOLNONEXException(sTable)
            'Routines standard dell'engine per la gestione delle celle identificate
            Dim strCod As String = "BeforeColUpdatePraticheEnologiche_" & e.Column.ColumnName.ToLower
            ' For example, editing pe_codhhpe invokes BeforeColUpdatePraticheEnologiche_pe_codhhpe
            ' with the same sender and arguments, so its changes to ProposedValue take effect on
            ' the cell.
            Dim mInfo As System.Reflection.MethodInfo = Me.GetType().GetMethod(strCod)
            If Not mInfo Is Nothing Then mInfo.Invoke(Me, New Object() {sender, e})
        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub
    ''' <summary>
    ''' Same marker check and change recording as AfterColUpdatePraticheEnologiche, for TABHHMETR
    ''' and its own flag.
    ''' </summary>
    Public Overridable Sub AfterColUpdateMenzioniTradizionali(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Try
            If strPrevCelValue.IndexOf(e.Column.ColumnName.ToUpper & ";") > -1 Then
                'vuol dire che la cella  e` passata attraverso il beforecol ma senza modifiche(il proposed=old) quindi quel flag ora va levato da PrevCelValue
                strPrevCelValue = strPrevCelValue.Remove(strPrevCelValue.IndexOf(e.Column.ColumnName.ToUpper & ";"), e.Column.ColumnName.ToUpper.Length + 1)
            Else
                bHasChanges = True
                bMenzioniTradizionaliHasChanges_P = True
                'Routines standard dell'engine per la gestione delle celle identificate
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("GRIAGG", e.Column.Table.TableName & "§" & e.Column.ColumnName))
                e.Row.EndEdit()
                Dim strCod As String = "AfterColUpdateMenzioniTradizionali_" & e.Column.ColumnName.ToLower
                Dim mInfo As System.Reflection.MethodInfo = Me.GetType().GetMethod(strCod)
                If Not mInfo Is Nothing Then mInfo.Invoke(Me, New Object() {sender, e})
            End If
        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Same as the TABHHPREN ColumnChanging handler, keyed on mt_codart and mt_codhhmt.
    ''' </summary>
    Public Overridable Sub BeforeColUpdateMenzioniTradizionali(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sTable As String = ""
        Try
            If CommonUtils.ValoriUguali(e.ProposedValue.ToString(), e.Row(e.Column.ColumnName).ToString()) Then
                'if the old and proposed values are equal
                strPrevCelValue = e.Column.ColumnName.ToUpper & ";"
                Exit Sub
            End If

            If e.Column.ColumnName <> "mt_codart" Then
                If IsDBNull(e.Row("mt_codart")) Then e.Row("mt_codart") = CommonUtils.NTSCStr(dtrArtiRow("ar_codart")) : e.Row("codditt") = strDittaCorrente : If e.Column.ColumnName <> "mt_codhhmt" Then e.Row("mt_codhhmt") = ""
            End If

            If Not CommonUtils.CheckCellaShort(e, sTable) Then Throw New SOLNONEXException(sTable)
            'Routines standard dell'engine per la gestione delle celle identificate
            Dim strCod As String = "BeforeColUpdateMenzioniTradizionali_" & e.Column.ColumnName.ToLower
            Dim mInfo As System.Reflection.MethodInfo = Me.GetType().GetMethod(strCod)
            If Not mInfo Is Nothing Then mInfo.Invoke(Me, New Object() {sender, e})
        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub
    ''' <summary>
    ''' Same marker check and change recording as the other ColumnChanged handlers, for TABHHVARI
    ''' and its flag.
    ''' </summary>
    Public Overridable Sub AfterColUpdateVarieta(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Try
            If strPrevCelValue.IndexOf(e.Column.ColumnName.ToUpper & ";") > -1 Then
                'vuol dire che la cella  e` passata attraverso il beforecol ma senza modifiche(il proposed=old) quindi quel flag ora va levato da PrevCelValue
                strPrevCelValue = strPrevCelValue.Remove(strPrevCelValue.IndexOf(e.Column.ColumnName.ToUpper & ";"), e.Column.ColumnName.ToUpper.Length + 1)
            Else
                bHasChanges = True
                bVarietaHasChanges_P = True
                'Routines standard dell'engine per la gestione delle celle identificate
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("GRIAGG", e.Column.Table.TableName & "§" & e.Column.ColumnName))
                e.Row.EndEdit()
                Dim strCod As String = "AfterColUpdateVarieta_" & e.Column.ColumnName.ToLower
                Dim mInfo As System.Reflection.MethodInfo = Me.GetType().GetMethod(strCod)
                If Not mInfo Is Nothing Then mInfo.Invoke(Me, New Object() {sender, e})
            End If
        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Same as the TABHHPREN ColumnChanging handler, keyed on vr_codart and vr_codhhvr.
    ''' </summary>
    Public Overridable Sub BeforeColUpdateVarieta(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sTable As String = ""
        Try
            If CommonUtils.ValoriUguali(e.ProposedValue.ToString(), e.Row(e.Column.ColumnName).ToString()) Then
                'if the old and proposed values are equal
                strPrevCelValue = e.Column.ColumnName.ToUpper & ";"
                Exit Sub
            End If

            If e.Column.ColumnName <> "vr_codart" Then
                ' For a new TABHHVARI row, vr_percentuale is also set to 0 before the cell is
                ' vetted.
                If IsDBNull(e.Row("vr_codart")) Then e.Row("vr_codart") = CommonUtils.NTSCStr(dtrArtiRow("ar_codart")) : e.Row("codditt") = strDittaCorrente : e.Row("vr_percentuale") = 0 : If e.Column.ColumnName <> "vr_codhhvr" Then e.Row("vr_codhhvr") = ""
            End If

            If Not CommonUtils.CheckCellaShort(e, sTable) Then Throw New SOLNONEXException(sTable)
            'Routines standard dell'engine per la gestione delle celle identificate
            Dim strCod As String = "BeforeColUpdateVarieta_" & e.Column.ColumnName.ToLower
            Dim mInfo As System.Reflection.MethodInfo = Me.GetType().GetMethod(strCod)
            If Not mInfo Is Nothing Then mInfo.Invoke(Me, New Object() {sender, e})
        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub
    ''' <summary>
    ''' Same marker check and change recording as the other ColumnChanged handlers, for TABHHPAPR
    ''' and its flag.
    ''' </summary>
    Public Overridable Sub AfterColUpdatePaesiProvenienza(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Try
            If strPrevCelValue.IndexOf(e.Column.ColumnName.ToUpper & ";") > -1 Then
                'vuol dire che la cella  e` passata attraverso il beforecol ma senza modifiche(il proposed=old) quindi quel flag ora va levato da PrevCelValue
                strPrevCelValue = strPrevCelValue.Remove(strPrevCelValue.IndexOf(e.Column.ColumnName.ToUpper & ";"), e.Column.ColumnName.ToUpper.Length + 1)
            Else
                bHasChanges = True
                bPaesiProvenienzaHasChanges_P = True
                'Routines standard dell'engine per la gestione delle celle identificate
                Me.ThrowRemoteEvent(New SOLNONEXEventArgs("GRIAGG", e.Column.Table.TableName & "§" & e.Column.ColumnName))
                e.Row.EndEdit()
                Dim strCod As String = "AfterColUpdatePaesiProvenienza_" & e.Column.ColumnName.ToLower
                Dim mInfo As System.Reflection.MethodInfo = Me.GetType().GetMethod(strCod)
                If Not mInfo Is Nothing Then mInfo.Invoke(Me, New Object() {sender, e})
            End If
        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Same as the TABHHPREN ColumnChanging handler, keyed on pp_codart and pp_codhhpp.
    ''' </summary>
    Public Overridable Sub BeforeColUpdatePaesiProvenienza(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim sTable As String = ""
        Try
            If CommonUtils.ValoriUguali(e.ProposedValue.ToString(), e.Row(e.Column.ColumnName).ToString()) Then
                'if the old and proposed values are equal
                strPrevCelValue = e.Column.ColumnName.ToUpper & ";"
                Exit Sub
            End If

            If e.Column.ColumnName <> "pp_codart" Then
                If IsDBNull(e.Row("pp_codart")) Then e.Row("pp_codart") = CommonUtils.NTSCStr(dtrArtiRow("ar_codart")) : e.Row("codditt") = strDittaCorrente : If e.Column.ColumnName <> "pp_codhhpp" Then e.Row("pp_codhhpp") = ""
            End If

            If Not CommonUtils.CheckCellaShort(e, sTable) Then Throw New SOLNONEXException(sTable)
            'Routines standard dell'engine per la gestione delle celle identificate
            Dim strCod As String = "BeforeColUpdatePaesiProvenienza_" & e.Column.ColumnName.ToLower
            Dim mInfo As System.Reflection.MethodInfo = Me.GetType().GetMethod(strCod)
            If Not mInfo Is Nothing Then mInfo.Invoke(Me, New Object() {sender, e})
        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        End Try
    End Sub

    ''' <summary>
    ''' Reached through BeforeColUpdatePraticheEnologiche by reflection. Normalizes the code and
    ''' fills xx_deshhpe from TABHHPE. Rejects unknown codes and codes the same article already has.
    ''' </summary>
    Public Overridable Sub BeforeColUpdatePraticheEnologiche_pe_codhhpe(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim dttTabelle As New DataTable
        Dim strDato2 As String = ""
        Dim dtrTrovate() As DataRow = Nothing 'array di datarow serve per fare cicli all'interno e verificare se codice e quantita` non sono già presenti come righe
        Try
            ' The upper-casing here is repeated by the UCase on the trimmed value next, so " ab "
            ' ends as "AB".
            If e.ProposedValue.ToString <> e.ProposedValue.ToString.ToUpper Then e.ProposedValue = e.ProposedValue.ToString.ToUpper
            e.ProposedValue = UCase(e.ProposedValue.ToString.Trim)
            ' A blank code clears the description and is accepted without lookup.
            If e.ProposedValue.ToString.Trim = "" Then
                e.Row("xx_deshhpe") = ""
            Else
                If oClhArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHPE", "S", strDato2, dttTabelle, "", "", "") Then 	'se il codice e` valido viene passata la descrizione in via preliminare (poi da verificare)
                    ' The duplicate search runs only when the table holds more than one row.
                    If Me.dsShared.Tables("TABHHPREN").Rows.Count > 1 Then
                        ' Matches rows with the same pe_codart and the proposed code, both quoted
                        ' through CStrSQL. During ColumnChanging the edited row still carries its
                        ' old code.
                        dtrTrovate = Me.dsShared.Tables("TABHHPREN").Select("pe_codart=" & CommonUtils.CStrSQL(e.Row("pe_codart")) & " and pe_codhhpe = " & CommonUtils.CStrSQL(e.ProposedValue.ToString())) 'devo usare select perchè il having ammette lo stesso codice con due quantita` diverse
                        If dtrTrovate.Length > 0 Then
                            ' Example: the article already has a row with "AB". Typing "ab" in
                            ' another row finds it, restores that row's previous code and raises
                            ' the message.
                            e.ProposedValue = e.Row(e.Column.ColumnName)
                            Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", Me.oApp.Tr(Me, 128182575973437500, "Pratica già esistente.")))  'se già esiste la chiave nella tabella cabbia "etichetta " dovuta ad avvenuta modifica, ripristino quella vecchia che non ho cambiato
                            Exit Sub
                        End If
                    End If
                    e.Row("xx_deshhpe") = strDato2
                Else
                    ' The message is raised first; the old value is then taken back from
                    ' pe_codhhpe, which still holds it during ColumnChanging.
                    Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", Me.oApp.Tr(Me, 128381603613858000, "Codice pratica inesistente"))) 'se il codice non è valido riprende il vecchio valore
                    e.ProposedValue = e.Row("pe_codhhpe")
                End If
            End If
        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        Finally
            ' Runs on every exit path, including the early Exit Sub on a duplicate.
            dttTabelle.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Same normalize, look-up and duplicate steps for TABHHMETR, checked against TABHHMT and
    ''' filling xx_deshhmt.
    ''' </summary>
    Public Overridable Sub BeforeColUpdateMenzioniTradizionali_mt_codhhmt(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim dttTabelle As New DataTable
        Dim strDato2 As String = ""
        Dim dtrTrovate() As DataRow = Nothing 'array di datarow serve per fare cicli all'interno e verificare se codice e quantita` non sono già presenti come righe
        Try
            If e.ProposedValue.ToString <> e.ProposedValue.ToString.ToUpper Then e.ProposedValue = e.ProposedValue.ToString.ToUpper
            e.ProposedValue = UCase(e.ProposedValue.ToString.Trim)
            If e.ProposedValue.ToString.Trim = "" Then
                e.Row("xx_deshhmt") = ""
            Else
                If oClhArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHMT", "S", strDato2, dttTabelle, "", "", "") Then 	'se il codice e` valido viene passata la descrizione in via preliminare (poi da verificare)
                    If Me.dsShared.Tables("TABHHMETR").Rows.Count > 1 Then
                        dtrTrovate = Me.dsShared.Tables("TABHHMETR").Select("mt_codart=" & CommonUtils.CStrSQL(e.Row("mt_codart")) & " and mt_codhhmt = " & CommonUtils.CStrSQL(e.ProposedValue.ToString())) 'devo usare select perchè il having ammette lo stesso codice con due quantita` diverse
                        If dtrTrovate.Length > 0 Then
                            e.ProposedValue = e.Row(e.Column.ColumnName)
                            Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", Me.oApp.Tr(Me, 128182575973437500, "Menzione già esistente.")))  'se già esiste la chiave nella tabella cabbia "etichetta " dovuta ad avvenuta modifica, ripristino quella vecchia che non ho cambiato
                            Exit Sub
                        End If
                    End If
                    e.Row("xx_deshhmt") = strDato2
                Else
                    Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", Me.oApp.Tr(Me, 128381603613858000, "Codice menzione inesistente"))) 'se il codice non è valido riprende il vecchio valore
                    e.ProposedValue = e.Row("mt_codhhmt")
                End If
            End If
        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        Finally
            dttTabelle.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Same steps for TABHHVARI against TABHHVR, filling xx_deshhvr. A duplicate is matched on the
    ''' code alone, whatever vr_percentuale holds.
    ''' </summary>
    Public Overridable Sub BeforeColUpdateVarieta_vr_codhhvr(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim dttTabelle As New DataTable
        Dim strDato2 As String = ""
        Dim dtrTrovate() As DataRow = Nothing 'array di datarow serve per fare cicli all'interno e verificare se codice e quantita` non sono già presenti come righe
        Try
            If e.ProposedValue.ToString <> e.ProposedValue.ToString.ToUpper Then e.ProposedValue = e.ProposedValue.ToString.ToUpper
            e.ProposedValue = UCase(e.ProposedValue.ToString.Trim)
            If e.ProposedValue.ToString.Trim = "" Then
                e.Row("xx_deshhvr") = ""
            Else
                If oClhArti.ValCodiceDb(e.ProposedValue.ToString, strDittaCorrente, "TABHHVR", "S", strDato2, dttTabelle, "", "", "") Then 	'se il codice e` valido viene passata la descrizione in via preliminare (poi da verificare)
                    If Me.dsShared.Tables("TABHHVARI").Rows.Count > 1 Then
                        dtrTrovate = Me.dsShared.Tables("TABHHVARI").Select("vr_codart=" & CommonUtils.CStrSQL(e.Row("vr_codart")) & " and vr_codhhvr = " & CommonUtils.CStrSQL(e.ProposedValue.ToString())) 'devo usare select perchè il having ammette lo stesso codice con due quantita` diverse
                        If dtrTrovate.Length > 0 Then
                            e.ProposedValue = e.Row(e.Column.ColumnName)
                            Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", Me.oApp.Tr(Me, 128182575973437500, "Varietà già esistente.")))  'se già esiste la chiave nella tabella cabbia "etichetta " dovuta ad avvenuta modifica, ripristino quella vecchia che non ho cambiato
                            Exit Sub
                        End If
                    End If
                    e.Row("xx_deshhvr") = strDato2
                Else
                    Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", Me.oApp.Tr(Me, 128381603613858000, "Codice varietà inesistente"))) 'se il codice non è valido riprende il vecchio valore
                    e.ProposedValue = e.Row("vr_codhhvr")
                End If
            End If
        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        Finally
            dttTabelle.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' No lookup and no description here; only normalization and the duplicate check on TABHHPAPR.
    ''' </summary>
    Public Overridable Sub BeforeColUpdatePaesiProvenienza_pp_codhhpp(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)
        Dim dttTabelle As New DataTable
        Dim dtrTrovate() As DataRow = Nothing 'array di datarow serve per fare cicli all'interno e verificare se codice e quantita` non sono già presenti come righe
        Try
            If e.ProposedValue.ToString <> e.ProposedValue.ToString.ToUpper Then e.ProposedValue = e.ProposedValue.ToString.ToUpper
            e.ProposedValue = UCase(e.ProposedValue.ToString.Trim)
            If e.ProposedValue.ToString.Trim = "" Then
                'Eliminato controllo per la valorizzazione di "xx_deshhpp" che non servirà valorizzare essendo un campo comboText la relativa descrizione verrà aggiunta automaticamente
            Else
                ' As in the other per-column handlers, the search runs only when the table has
                ' more than one row.
                If Me.dsShared.Tables("TABHHPAPR").Rows.Count > 1 Then
                    dtrTrovate = Me.dsShared.Tables("TABHHPAPR").Select("pp_codart=" & CommonUtils.CStrSQL(e.Row("pp_codart")) & " and pp_codhhpp = " & CommonUtils.CStrSQL(e.ProposedValue.ToString())) 'devo usare select perchè il having ammette lo stesso codice con due quantita` diverse
                    If dtrTrovate.Length > 0 Then
                        e.ProposedValue = e.Row(e.Column.ColumnName)
                        Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", Me.oApp.Tr(Me, 128182575973437500, "Paese già esistente.")))  'se già esiste la chiave nella tabella cabbia "etichetta " dovuta ad avvenuta modifica, ripristino quella vecchia che non ho cambiato
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        Finally
            dttTabelle.Clear()
        End Try
    End Sub
#Region "Inizio Integrazione Telematico"
    ''' <summary>
    ''' Delegates to the store with strDittaCorrente. oCldArti is cast to WineArticleStore, so a
    ''' store of another type makes CType throw.
    ''' </summary>
    Public Overridable Function PDB_BloccaChiaveTelematica(ByVal strCodart As String) As Boolean
        Return CType(Me.oCldArti, WineArticleStore).PDB_BloccaChiaveTelematica(strDittaCorrente, strCodart)
    End Function

    ''' <summary>
    ''' Builds the telematic key from 22 article-row fields, each trimmed and followed by "|", then
    ''' four lists from the secondary tables, each closed by "|". TestPreSalva stores the result in
    ''' ar_hhchiavetelematico and passes it to PDB_TestIdTelematico.
    ''' </summary>
    Public Overridable Function PDB_CalcolaChiaveArticolo() As String
        ' Example tail: countries "IT" and "FR", one variety "X" whose percentage converts to
        ' "60", and no pratiche or menzioni give "IT;FR;|X@60;|||".
        Dim strChiave As String = ""
        Try

            'ar_hhcodcategoria
            strChiave = CommonUtils.NTSCStr(dtrArtiRow("ar_hhcodcategoria")).Trim & "|"
            'ar_hhattocert
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhattocert")).Trim & "|"
            'ar_hhcodclassificazione
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhcodclassificazione")).Trim & "|"
            'ar_hhcodDOPIGP
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhcodDOPIGP")).Trim & "|"
            'ar_hhcodebacchus
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhcodebacchus")).Trim & "|"
            'ar_hhprovenienza
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhprovenienza")).Trim & "|"
            'ar_hhorigineuve
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhorigineuve")).Trim & "|"
            'ar_hhcodzonaviticola
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhcodzonaviticola")).Trim & "|"
            'ar_hhaltrevarieta
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhaltrevarieta")).Trim & "|"
            'ar_hhcodsottozona
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhcodsottozona")).Trim & "|"
            'ar_hhcodvigna
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhcodvigna")).Trim & "|"
            'ar_hhcodcolore
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhcodcolore")).Trim & "|"
            'ar_hhcodbiologico
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhcodbiologico")).Trim & "|"
            'ar_hhannata
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhannata")).Trim & "|"
            'ar_hhpercannata
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhpercannata")).Trim & "|"
            'ar_hhmassavolumica
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhmassavolumica")).Trim & "|"
            'ar_hhcodstatofisico
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhcodstatofisico")).Trim & "|"
            'ar_hhdatacertDOP
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhdatacertDOP")).Trim & "|"
            'ar_hhnumcertDOP
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhnumcertDOP")).Trim & "|"
            'ar_hhcodpartita
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhcodpartita")).Trim & "|"
            'ar_hhtrattamento
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhtrattamento")).Trim & "|"
            'ar_hhmetodope
            strChiave &= CommonUtils.NTSCStr(dtrArtiRow("ar_hhmetodope")).Trim & "|"

            'Paesi provenienza  (lista di massimo 10 codici paese separati da ;)
            For Each drw As DataRow In Me.dsShared.Tables("TABHHPAPR").Rows
                ' Deleted rows are skipped. Rows are taken in table order, so the same codes in a
                ' different order give a different key.
                If Not drw.RowState = DataRowState.Deleted Then
                    strChiave &= CommonUtils.NTSCStr(drw("pp_codhhpp")).Trim & ";"
                End If
            Next
            strChiave &= "|"

            'Varietà c/percentuale (lista di massimo 10 varietà seguita da % separate da ;)
            For Each drw As DataRow In Me.dsShared.Tables("TABHHVARI").Rows
                If Not drw.RowState = DataRowState.Deleted Then
                    ' Each variety is written as code, "@", percentage and ";", so a change of
                    ' percentage alone changes the key.
                    strChiave &= CommonUtils.NTSCStr(drw("vr_codhhvr")).Trim & "@"
                    strChiave &= CommonUtils.NTSCStr(drw("vr_percentuale")).Trim & ";"
                End If
            Next
            strChiave &= "|"

            'Pratiche enologiche (lista codici ilimitata separata da ;)
            For Each drw As DataRow In Me.dsShared.Tables("TABHHPREN").Rows
                If Not drw.RowState = DataRowState.Deleted Then
                    strChiave &= CommonUtils.NTSCStr(drw("pe_codhhpe")).Trim & ";"
                End If
            Next
            strChiave &= "|"

            'Menzioni tradizionali (lista di codici ilimitata separata da ;)
            For Each drwh As DataRow In Me.dsShared.Tables("TABHHMETR").Rows
                If Not drwh.RowState = DataRowState.Deleted Then
                    strChiave &= CommonUtils.NTSCStr(drwh("mt_codhhmt")).Trim & ";"
                End If
            Next
            strChiave &= "|"

        Catch ex As Exception
            ' Any failure yields an empty key rather than a partial one.
            strChiave = ""
            CommonUtils.GestErr(ex, Me, "")
        End Try
        Return strChiave
    End Function
    ''' <summary>
    ''' Loads the four secondary tables for the article in dtrArtiRow into dsShared, then attaches
    ''' their handlers. Returns False if either step throws.
    ''' </summary>
    Public Overridable Function PDB_ApriTabelleSecondarie() As Boolean
        Dim bApri As Boolean = True
        Try
            CType(Me.oCldArti, WineArticleStore).PDB_GetDataTabelle(dsShared, strDittaCorrente, CommonUtils.NTSCStr(dtrArtiRow("ar_codart")))
            PDB_HandlerTabelleSecondarie()

        Catch ex As Exception
            bApri = False
            CommonUtils.GestErr(ex, Me, "")
        End Try
        Return bApri
    End Function

    ''' <summary>
    ''' Attaches ColumnChanging, ColumnChanged and RowDeleted handlers to each secondary table
    ''' present in dsShared; an absent table is skipped. AddHandler does not skip existing
    ''' subscriptions, so every call subscribes again.
    ''' </summary>
    Public Overridable Sub PDB_HandlerTabelleSecondarie()
        'Pratiche enologiche
        If dsShared.Tables.Contains("TABHHPREN") Then
            AddHandler dsShared.Tables("TABHHPREN").ColumnChanging, AddressOf BeforeColUpdatePraticheEnologiche
            AddHandler dsShared.Tables("TABHHPREN").ColumnChanged, AddressOf AfterColUpdatePraticheEnologiche
            AddHandler dsShared.Tables("TABHHPREN").RowDeleted, AddressOf AfterRowDeletedPraticheEnologiche
        End If

        'Menzioni tradizionali
        If dsShared.Tables.Contains("TABHHMETR") Then
            AddHandler dsShared.Tables("TABHHMETR").ColumnChanging, AddressOf BeforeColUpdateMenzioniTradizionali
            AddHandler dsShared.Tables("TABHHMETR").ColumnChanged, AddressOf AfterColUpdateMenzioniTradizionali
            AddHandler dsShared.Tables("TABHHMETR").RowDeleted, AddressOf AfterRowDeletedMenzioniTradizionali
        End If

        'Varietà
        If dsShared.Tables.Contains("TABHHVARI") Then
            AddHandler dsShared.Tables("TABHHVARI").ColumnChanging, AddressOf BeforeColUpdateVarieta
            AddHandler dsShared.Tables("TABHHVARI").ColumnChanged, AddressOf AfterColUpdateVarieta
            AddHandler dsShared.Tables("TABHHVARI").RowDeleted, AddressOf AfterRowDeletedVarieta
        End If

        'Paesi provenienza
        If dsShared.Tables.Contains("TABHHPAPR") Then
            AddHandler dsShared.Tables("TABHHPAPR").ColumnChanging, AddressOf BeforeColUpdatePaesiProvenienza
            AddHandler dsShared.Tables("TABHHPAPR").ColumnChanged, AddressOf AfterColUpdatePaesiProvenienza
            AddHandler dsShared.Tables("TABHHPAPR").RowDeleted, AddressOf AfterRowDeletedPaesiProvenienza
        End If
    End Sub

    ''' <summary>
    ''' Handlers for the secondary tables are attached only when the base open succeeded.
    ''' </summary>
    Public Overrides Function Apri(ByVal strDitta As String, ByRef ds As System.Data.DataSet) As Boolean
        Dim bRet As Boolean = False
        Try

            bRet = MyBase.Apri(strDitta, ds)

            If bRet Then
                'Creazione handler per eventi tabelle secondarie
                PDB_HandlerTabelleSecondarie()
            End If

        Catch ex As Exception
            bRet = False
            CommonUtils.GestErr(ex, Me, "")
        End Try

        Return bRet
    End Function

    ''' <summary>
    ''' Duplicates through the base, then has the store copy the telematic secondary tables from the
    ''' original code to the new one. Finally it re-points the in-memory rows of the four tables at
    ''' the new code.
    ''' </summary>
    Public Overrides Function DuplicaArticolo(ByVal strCodartNew As String, ByVal bListini As Boolean, ByVal bSconti As Boolean, ByVal bProvv As Boolean, ByVal bArtval As Boolean, ByVal bKit As Boolean, ByVal bConai As Boolean, ByVal bArtfasi As Boolean, ByVal bDuplValoriAttributi As Boolean, ByVal bArtcicli As Boolean, ByVal bArtMaga As Boolean, ByVal bDistBas As Boolean, ByVal bDuplicaDistBas As Boolean, ByVal bDuplicaOLE As Boolean, ByVal bDuplicaArtacce As Boolean, ByVal bDuplicaEstensioni As Boolean, ByVal bGAPS As Boolean) As Boolean
        ' Set before the base call. A single space trims to empty in TestPreSalva, which therefore
        ' skips the telematic key check for the copy.
        dtrArtiRow("ar_hhidtelematico") = " "

        ' Read before the base call, because PDB_AggiornaTabelleTelematico needs the source code
        ' alongside strCodartNew.
        Dim strCodArtOrig As String = CommonUtils.NTSCStr(dtrArtiRow("ar_codart"))

        Dim bRet As Boolean = MyBase.DuplicaArticolo(strCodartNew, bListini, bSconti, bProvv, bArtval, bKit, bConai, bArtfasi, bDuplValoriAttributi, bArtcicli, bArtMaga, bDistBas, bDuplicaDistBas, bDuplicaOLE, bDuplicaArtacce, bDuplicaEstensioni, bGAPS)

        Try
            If bRet Then
                ' ar_ultagg is refreshed from oCldArti for the new code.
                dtrArtiRow("ar_ultagg") = Me.oCldArti.GetUltaggArtico(strDittaCorrente, strCodartNew)
                bRet = Me.oClhArti.PDB_AggiornaTabelleTelematico(strDittaCorrente, strCodartNew, strCodArtOrig)

                If bRet Then
                    'codice articolo può non essere univoco all'interno della ditta, allora aggiorno codice articolo in tutte le tabelle secondarie del telematico
                    For Each drw As DataRow In Me.dsShared.Tables("TABHHPREN").Rows
                        ' These writes raise the tables' change events, so the handlers attached
                        ' earlier run and mark the tables changed.
                        drw("pe_codart") = strCodartNew
                    Next
                    For Each drw As DataRow In Me.dsShared.Tables("TABHHMETR").Rows
                        drw("mt_codart") = strCodartNew
                    Next
                    For Each drw As DataRow In Me.dsShared.Tables("TABHHVARI").Rows
                        drw("vr_codart") = strCodartNew
                    Next
                    For Each drw As DataRow In Me.dsShared.Tables("TABHHPAPR").Rows
                        drw("pp_codart") = strCodartNew
                    Next
                End If
            End If

        Catch ex As Exception
            bRet = False
            CommonUtils.GestErr(ex, Me, "")
        End Try

        Return bRet

    End Function

    ''' <summary>
    ''' Saves the article through the base. Unless a duplication is running, it then saves the four
    ''' secondary tables in a fixed order, stopping at the first failure, and validates the article.
    ''' bHasChanges is reset only when every step succeeded.
    ''' </summary>
    Public Overrides Function Salva(ByVal bDelete As Boolean) As Boolean
        Dim bRet As Boolean = False
        ' strCodartStd is captured before the base save; the secondary tables are saved under that
        ' code.
        Dim strCodArtOrig As String = strCodartStd
        Try
            bRet = MyBase.Salva(bDelete)

            If bRet Then
                ' During a duplication the secondary tables are left to DuplicaArticolo and the
                ' validation is skipped.
                If Not bDuplicazioneInCorso Then
                    'Salvataggio tabelle variabili
                    'Pratiche enologiche
                    bRet = Me.oClhArti.PDB_SalvaPraticheEnologiche(dsShared, strDittaCorrente, strCodArtOrig, bDelete)
                    'Menzioni tradizionali
                    If bRet Then bRet = Me.oClhArti.PDB_SalvaMenzioniTradizionali(dsShared, strDittaCorrente, strCodArtOrig, bDelete)
                    'Varietà
                    If bRet Then bRet = Me.oClhArti.PDB_SalvaVarieta(dsShared, strDittaCorrente, strCodArtOrig, bDelete)
                    'Paesi provenienza
                    If bRet Then bRet = Me.oClhArti.PDB_SalvaPaesiProvenienza(dsShared, strDittaCorrente, strCodArtOrig, bDelete)
                End If

                'Verifica chiave telematica dopo validazione articolo
                If bRet AndAlso Not bDelete AndAlso Not bDuplicazioneInCorso Then

                    Dim strMessaggio As String = ""
                    ' Validation runs only on an insert or update, never on a delete.
                    bRet = Me.oClhArti.PDB_ValidazioneArticolo(strDittaCorrente, CommonUtils.NTSCStr(dtrArtiRow("ar_codart")), strMessaggio)

                    ' Any message forces a failed result, even when PDB_ValidazioneArticolo itself
                    ' returned True.
                    If strMessaggio > "" Then
                        Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", String.Format("L'articolo {0} non è valido. Verificare i dati inseriti. {1}", CommonUtils.NTSCStr(dtrArtiRow("ar_codart")), strMessaggio)))
                        bRet = False
                    End If

                End If

                ' bHasChanges is cleared only here, after the base save, the table saves and the
                ' validation all succeeded.
                If bRet Then bHasChanges = False
            End If

        Catch ex As Exception
            bRet = False
            CommonUtils.GestErr(ex, Me, "")
        End Try

        Return bRet
    End Function

    ''' <summary>
    ''' Adds the telematic check to the base pre-save test. With a non-blank ar_hhidtelematico the
    ''' key is recomputed and written to the row. PDB_TestIdTelematico then reports articles with
    ''' the same id but a different key, or the same key but a different id, and either one blocks
    ''' the save.
    ''' </summary>
    Overrides Function TestPreSalva() As Boolean

        Dim bRet As Boolean = False

        Try

            bRet = MyBase.TestPreSalva()

            ' Trimmed, so an id made only of spaces counts as none; this is how DuplicaArticolo's
            ' " " turns the check off.
            Dim strIDTelematico As String = CommonUtils.NTSCStr(dtrArtiRow("ar_hhidtelematico")).Trim

            If bRet AndAlso strIDTelematico > "" Then
                'calcolo chiave telematica
                Dim strChiave As String = PDB_CalcolaChiaveArticolo()
                ' The key is written to the row before the test, so a save that goes ahead carries
                ' the current key.
                dtrArtiRow("ar_hhchiavetelematico") = strChiave
                Dim strCodartIDDiverso As String = ""
                Dim strCodartChiaveDiversa As String = ""

                ' The current ar_codart is passed along. The two output strings receive the codes
                ' of conflicting articles, or stay empty.
                bRet = Me.oClhArti.PDB_TestIdTelematico(strDittaCorrente, strIDTelematico, strChiave, strCodartIDDiverso, strCodartChiaveDiversa, CommonUtils.NTSCStr(dtrArtiRow("ar_codart")))

                ' Both messages can be raised in one call before the save is refused.
                If bRet AndAlso (strCodartIDDiverso <> "" Or strCodartChiaveDiversa <> "") Then
                    'Ci sono errori
                    If strCodartChiaveDiversa > "" Then
                        Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", String.Format("Esistono articoli ({0}) con questo id telematico ({1}) che hanno campi chiave diversi", strCodartChiaveDiversa, strIDTelematico)))
                    End If
                    If strCodartIDDiverso > "" Then
                        Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", String.Format("Esistono articoli ({0}) con id telematico diverso da quello indicato ({1}), ma campi chiave uguali", strCodartIDDiverso, strIDTelematico)))
                    End If

                    'articolo non salvabile
                    bRet = False
                End If
            End If

        Catch ex As Exception
            bRet = False
            CommonUtils.GestErr(ex, Me, "")
        End Try

        Return bRet

    End Function

    ''' <summary>
    ''' Undoes the changes of the nRow-th row that matches strFilter in dsShared, and clears
    ''' only this table's change flag. An out-of-range row or an invalid filter ends in the empty
    ''' catch, and the function returns False.
    ''' </summary>
    Public Overridable Function PDB_PraticheEnologicheRipristina(ByVal nRow As Integer, ByVal strFilter As String) As Boolean

        Try
            ' Example: nRow 0 with a filter on pe_codhhpe undoes the first matching row.
            ' RejectChanges on an added row removes it from the table. The flag is cleared even if
            ' other rows still hold changes.
            Me.dsShared.Tables("TABHHPREN").Select(strFilter)(nRow).RejectChanges()
            Me.bPraticheEnologicheHasChanges_P = False
            Return True

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Same as PDB_PraticheEnologicheRipristina, for TABHHMETR and its flag.
    ''' </summary>
    Public Overridable Function PDB_MenzioniTradizionaliRipristina(ByVal nRow As Integer, ByVal strFilter As String) As Boolean

        Try
            Me.dsShared.Tables("TABHHMETR").Select(strFilter)(nRow).RejectChanges()
            Me.bMenzioniTradizionaliHasChanges_P = False
            Return True

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Same as PDB_PraticheEnologicheRipristina, for TABHHVARI and its flag.
    ''' </summary>
    Public Overridable Function PDB_VarietaRipristina(ByVal nRow As Integer, ByVal strFilter As String) As Boolean

        Try
            Me.dsShared.Tables("TABHHVARI").Select(strFilter)(nRow).RejectChanges()
            Me.bVarietaHasChanges_P = False
            Return True

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Same as PDB_PraticheEnologicheRipristina, for TABHHPAPR and its flag.
    ''' </summary>
    Public Overridable Function PDB_PaesiProvenienzaRipristina(ByVal nRow As Integer, ByVal strFilter As String) As Boolean

        Try
            Me.dsShared.Tables("TABHHPAPR").Select(strFilter)(nRow).RejectChanges()
            Me.bPaesiProvenienzaHasChanges_P = False
            Return True

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Warns that the DOP/IGP codes need refreshing, but only if record "1" of TABHHDIBE exists and
    ''' has both tb_utentews and tb_passwordws filled. One message appears when TABHHDI is empty,
    ''' another when tb_ultaggdopigp is more than 90 days old.
    ''' </summary>
    Public Overridable Sub ControlloAggiornamentoDopIGP()
        Dim dttDopIGP As New DataTable
        Dim dsDopIGP As New DataSet
        Dim strMessaggio As String = ""

        Try
            ' The first row returned by this lookup holds the credentials and the last-update date
            ' read below.
            If oClhArti.ValCodiceDb("1", strDittaCorrente, "TABHHDIBE", "N", strMessaggio, dttDopIGP, "", "", "") Then
                If Not String.IsNullOrWhiteSpace(CommonUtils.NTSCStr(dttDopIGP.Rows(0)("tb_utentews"))) AndAlso Not String.IsNullOrWhiteSpace(CommonUtils.NTSCStr(dttDopIGP.Rows(0)("tb_passwordws"))) Then
                    If oClhArti.LeggiTabellaSemplice(strDittaCorrente, "TABHHDI", dsDopIGP) Then
                        ' A TABHHDI that cannot be read, or one that has rows, produces no message
                        ' here.
                        If dsDopIGP IsNot Nothing AndAlso dsDopIGP.Tables.Contains("TABHHDI") AndAlso dsDopIGP.Tables("TABHHDI").Rows.Count = 0 Then
                            Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", oApp.Tr(Me, 128182575973437548, "E' necessario procedere con l'aggiornamento dei codici DOP/IGP dal programma 'Nome DOP/IGP 6.8' (Menu T-5-7).")))
                        End If
                    End If

                    ' Strictly older than 90 days before today: an update exactly 90 days ago
                    ' gives no warning, one 91 days ago does. Both messages can appear together.
                    If CommonUtils.NTSCDate(dttDopIGP.Rows(0)("tb_ultaggdopigp")) < DateTime.Today.AddDays(-90) Then
                        Me.ThrowRemoteEvent(New SOLNONEXEventArgs("", oApp.Tr(Me, 128182575973437549, String.Format("Sono trascorsi più di 90 giorni dall'ultimo aggiornamento dei codici DOP/IGP.{0}E' consigliato procedere con l'aggiornamento dal programma 'Nome DOP/IGP 6.8' (Menu T-5-7).", vbCrLf))))
                    End If
                End If
            End If

        Catch ex As Exception
            CommonUtils.GestErr(ex, Me, "")
        Finally
            ' The table is emptied and the DataSet disposed on every path, including after an
            ' error.
            If dttDopIGP IsNot Nothing Then dttDopIGP.Clear()
            If dsDopIGP IsNot Nothing Then dsDopIGP.Dispose()
        End Try

    End Sub

#End Region

End Class
