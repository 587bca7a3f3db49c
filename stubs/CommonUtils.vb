' Stand-in for the ERP host's CommonUtils module, its messages and its small types (the host is not rebuilt).
Imports System.Globalization

Namespace SytaVan

    Public Enum DBTIPO
        DBGI
        DBTRX
    End Enum

    Public Class CallParams
    End Class

    Public Class SOLNONEXEventArgs
        Inherits EventArgs

        Public TipoEvento As String
        Public Message As String

        Public Sub New(ByVal strTipoEvento As String, ByVal strMessage As String)
            TipoEvento = strTipoEvento
            Message = strMessage
        End Sub
    End Class

    Public Class SOLNONEXException
        Inherits Exception

        Public Sub New(ByVal strMessage As String)
            MyBase.New(strMessage)
        End Sub
    End Class

    Public Module CommonUtils

        ''' <summary>False: messages are not shown as dialogs, only kept in Messaggi (for tests).</summary>
        Public MostraDialoghi As Boolean = True
        Public ReadOnly Messaggi As New List(Of String)

        ''' <summary>Every message of the host passes here: it is kept, then shown as a dialog.</summary>
        Public Sub MostraMessaggio(ByVal strMessaggio As String)
            Messaggi.Add(strMessaggio)
            If MostraDialoghi Then MessageBox.Show(strMessaggio, "15Gradi")
        End Sub

        Public Function NTSCStr(ByVal oValore As Object) As String
            If oValore Is Nothing OrElse IsDBNull(oValore) Then Return ""
            Return oValore.ToString
        End Function

        Public Function NTSCDec(ByVal oValore As Object) As Decimal
            Dim d As Decimal
            If oValore Is Nothing OrElse IsDBNull(oValore) Then Return 0
            If TypeOf oValore Is Boolean Then Return If(CBool(oValore), -1, 0)
            If Decimal.TryParse(oValore.ToString, NumberStyles.Any, CultureInfo.CurrentCulture, d) Then Return d
            Return 0
        End Function

        Public Function NTSCInt(ByVal oValore As Object) As Integer
            Return CInt(Math.Truncate(NTSCDec(oValore)))
        End Function

        Public Function NTSCShort(ByVal oValore As Object) As Short
            Return CShort(Math.Truncate(NTSCDec(oValore)))
        End Function

        Public Function NTSCDate(ByVal oValore As Object) As Date
            Dim d As Date
            If oValore Is Nothing OrElse IsDBNull(oValore) Then Return Date.MinValue
            If TypeOf oValore Is Date Then Return CDate(oValore)
            If Date.TryParse(oValore.ToString, d) Then Return d
            Return Date.MinValue
        End Function

        ''' <summary>A value as an SQL text literal, quotes doubled.</summary>
        Public Function CStrSQL(ByVal oValore As Object) As String
            Return "'" & NTSCStr(oValore).Replace("'", "''") & "'"
        End Function

        Public Function ValoriUguali(ByVal strValore1 As String, ByVal strValore2 As String) As Boolean
            Return String.Equals(strValore1, strValore2)
        End Function

        ''' <summary>Checks that the proposed value fits the cell's column: a number for a numeric column, not longer than its length.</summary>
        Public Function CheckCellaShort(ByVal e As DataColumnChangeEventArgs, ByRef strErrore As String) As Boolean
            Dim d As Decimal
            Dim strValore As String = NTSCStr(e.ProposedValue)
            strErrore = ""
            If strValore = "" Then Return True
            If e.Column.DataType Is GetType(String) Then
                If e.Column.MaxLength > 0 AndAlso strValore.Length > e.Column.MaxLength Then strErrore = "Valore troppo lungo per " & e.Column.ColumnName
            ElseIf e.Column.DataType IsNot GetType(Date) AndAlso Not Decimal.TryParse(strValore, d) Then
                strErrore = "Valore non numerico per " & e.Column.ColumnName
            End If
            Return strErrore = ""
        End Function

        Public Sub GestErr(ByVal ex As Exception, ByVal oChiamante As Object, Optional ByVal strInfo As String = "")
            Dim e As Exception = If(TypeOf ex Is Reflection.TargetInvocationException AndAlso ex.InnerException IsNot Nothing, ex.InnerException, ex)
            MostraMessaggio(e.Message & If(strInfo <> "", vbCrLf & strInfo, ""))
        End Sub

    End Module

End Namespace
