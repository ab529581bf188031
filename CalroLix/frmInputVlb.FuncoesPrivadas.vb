' Support routines for the input form: they read the current set number and its finished flag from
' a per-game XML file beside the application, use that set to choose which team stands on each
' side, and set the twelve court picture boxes through DefineBordaLibero. VerificaSubstituicao
' follows a starter's place through the set's substitutions, and RetornaImagemResource loads and
' resizes an embedded image. Each Try block rethrows failures as a plain Exception that carries
' only the inner or outer message text.
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO
Imports System.Data.SqlClient
Imports GALRANIA.Dados
Imports GALRANIA.Dados.Generico
Imports System.Data
Imports GALRANIA.Apresentacao
Imports GALRANIA
Imports GALRANIA.Win32.PeripheralInterop

Partial Public Class frmInputVlb
	Inherits System.Windows.Forms.Form

#Region " Funcoes Privadas "

	Private Sub DefineCor()
		Try
			' The C boxes take the left team of the current set and the V boxes take the right
			' one, each paired with the text of its matching label.
			Dim _jogo As New csJogo
			Dim _Etapa As New csEtapa
			Dim lstLiberoC As New List(Of PictureBox)
			Dim lstLiberoV As New List(Of PictureBox)

			_jogo.GetDetail(__Parametros.CodJogo)

			' The Where clause calls RetornaValorXML, which reads the file again, for every set
			' row, and the query runs again on each queryEtapa(0) below. If no set matches the
			' stored number, queryEtapa(0) fails and the Catch rethrows it.
			Dim queryEtapa = From ET In _Etapa.GetDetail(String.Empty) _
							 Where (ET.NUMETAPA = RetornaValorXML) _
							 Select New With {ET.CODTIMEDIREITA, ET.CODTIMEESQUERDA}

			' If team A is the left team of the set, it is chosen; otherwise team B is.
			pb1C = DefineBordaLibero(pb1C, IIf(_jogo.CODEQUIPEA = queryEtapa(0).CODTIMEESQUERDA, _jogo.CODEQUIPEA, _jogo.CODEQUIPEB), LblC1.Text)
			pb2C = DefineBordaLibero(pb2C, IIf(_jogo.CODEQUIPEA = queryEtapa(0).CODTIMEESQUERDA, _jogo.CODEQUIPEA, _jogo.CODEQUIPEB), LblC2.Text)
			pb3C = DefineBordaLibero(pb3C, IIf(_jogo.CODEQUIPEA = queryEtapa(0).CODTIMEESQUERDA, _jogo.CODEQUIPEA, _jogo.CODEQUIPEB), LblC3.Text)
			pb4C = DefineBordaLibero(pb4C, IIf(_jogo.CODEQUIPEA = queryEtapa(0).CODTIMEESQUERDA, _jogo.CODEQUIPEA, _jogo.CODEQUIPEB), LblC4.Text)
			pb5C = DefineBordaLibero(pb5C, IIf(_jogo.CODEQUIPEA = queryEtapa(0).CODTIMEESQUERDA, _jogo.CODEQUIPEA, _jogo.CODEQUIPEB), LblC5.Text)
			pb6C = DefineBordaLibero(pb6C, IIf(_jogo.CODEQUIPEA = queryEtapa(0).CODTIMEESQUERDA, _jogo.CODEQUIPEA, _jogo.CODEQUIPEB), LblC6.Text)

			' The same test is made against the right team, so the V boxes get the team that is
			' not on the left.
			pb1V = DefineBordaLibero(pb1V, IIf(_jogo.CODEQUIPEA = queryEtapa(0).CODTIMEDIREITA, _jogo.CODEQUIPEA, _jogo.CODEQUIPEB), LblV1.Text)
			pb2V = DefineBordaLibero(pb2V, IIf(_jogo.CODEQUIPEA = queryEtapa(0).CODTIMEDIREITA, _jogo.CODEQUIPEA, _jogo.CODEQUIPEB), LblV2.Text)
			pb3V = DefineBordaLibero(pb3V, IIf(_jogo.CODEQUIPEA = queryEtapa(0).CODTIMEDIREITA, _jogo.CODEQUIPEA, _jogo.CODEQUIPEB), LblV3.Text)
			pb4V = DefineBordaLibero(pb4V, IIf(_jogo.CODEQUIPEA = queryEtapa(0).CODTIMEDIREITA, _jogo.CODEQUIPEA, _jogo.CODEQUIPEB), LblV4.Text)
			pb5V = DefineBordaLibero(pb5V, IIf(_jogo.CODEQUIPEA = queryEtapa(0).CODTIMEDIREITA, _jogo.CODEQUIPEA, _jogo.CODEQUIPEB), LblV5.Text)
			pb6V = DefineBordaLibero(pb6V, IIf(_jogo.CODEQUIPEA = queryEtapa(0).CODTIMEDIREITA, _jogo.CODEQUIPEA, _jogo.CODEQUIPEB), LblV6.Text)

		Catch ex As Exception
			' The new exception keeps only the message, so callers lose the original type and
			' stack trace.
			Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message.ToString, ex.Message))
		End Try
	End Sub

	Private Function RetornaValorXML() As Int32
		Try
			Dim sPath As String
			' When running from a bin\Debug folder, the file is looked for two levels up. For
			' example, C:\App\bin\Debug\ with game 7 gives C:\App\Tempo_Jogo_7.xml.
			If InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
				sPath = Replace(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Tempo_Jogo_" & __Parametros.CodJogo & ".xml")
			Else
				sPath = System.AppDomain.CurrentDomain.BaseDirectory & "Tempo_Jogo_" & __Parametros.CodJogo & ".xml"
			End If

			' A missing file or an empty DataSet gives set 0, which DefineCor then matches against
			' set numbers.
			If Not File.Exists(sPath) Then Return 0

			Dim dsDados As New DataSet
			dsDados.ReadXml(sPath)

			If dsDados.Tables.Count = 0 Then Return 0

			' Only the first row of the first table is read. A table with no rows fails here and
			' is rethrown.
			Return dsDados.Tables(0).Rows(0).Item("num_etapa")

		Catch ex As Exception
			Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message.ToString, ex.Message))
		End Try
	End Function

	''' <summary>
	''' The overload reports whether set iEtapa is finished. It returns the stored fim_etapa flag
	''' only when the file's current set equals iEtapa, and otherwise returns False.
	''' </summary>
	Private Function RetornaValorXML(ByVal iEtapa As Int32) As Boolean
		Try
			Dim sPath As String
			If InStr(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\") > 0 Then
				sPath = Replace(System.AppDomain.CurrentDomain.BaseDirectory, "\bin\Debug\", "\Tempo_Jogo_" & __Parametros.CodJogo & ".xml")
			Else
				sPath = System.AppDomain.CurrentDomain.BaseDirectory & "Tempo_Jogo_" & __Parametros.CodJogo & ".xml"
			End If

			If Not File.Exists(sPath) Then Return False

			Dim dsDados As New DataSet
			dsDados.ReadXml(sPath)

			If dsDados.Tables.Count = 0 Then Return False

			If dsDados.Tables(0).Rows(0).Item("num_etapa") = iEtapa Then
				'Se a etapa estiver finalizada..
				Return dsDados.Tables(0).Rows(0).Item("fim_etapa")
			End If
			Return False
		Catch ex As Exception
			Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message.ToString, ex.Message))
		End Try
	End Function

	Private Function RetornaImagemResource(ByVal sNome As String) As Image
		Try
			' The resource is looked up by name in the form's resource culture before resizing.
			Return ResizeImage(My.Resources.ResourceManager.GetObject(sNome, My.Resources.Culture))
		Catch ex As Exception
			Throw New Exception(If(ex.InnerException IsNot Nothing, ex.InnerException.Message.ToString, ex.Message))
		End Try
	End Function

	Private Function VerificaSubstituicao(ByVal iCodTime As Int32, ByVal iCodAtleta As Int32) As Int32
		Dim _atleta As New csAtleta
		Dim _substituicao As New csSubstituicao
		Dim _escalacao As New csEscalacaojogo
		Dim queryEsc = From EJ In _escalacao.GetDetail(String.Empty) _
					 Where (EJ.NUMCAMISA = iCodAtleta) Select EJ.NUMCAMISA

		Dim iAtletasub As Int32 = iCodAtleta

		' Substitutions of this game and set, taken in insertion order.
		Dim queryAtl = From SU In _substituicao.GetDetail(String.Empty) _
					 Where SU.CODJOGO = __Parametros.CodJogo And SU.NUMETAPA = iNumEtapa _
					 Order By SU.DATCTRINCLUSAO Select New With {SU.CODATLETAENTRADA, SU.CODATLETASAIDA}

		' Follows the starter's place: each substitution taking off the athlete now there puts
		' in the one who entered. With no substitution, the input athlete is returned unchanged.
		For Each item In queryAtl
			Dim queryE = From EJ In _escalacao.GetDetail(String.Empty) _
			 Where (EJ.CODATLETA = item.CODATLETAENTRADA) Select EJ.CODATLETA

			' queryE runs only when this test holds. Example: substitutions (5 out, 12 in) then
			' (12 out, 9 in) turn input 5 into 12 and then 9. The insertion order makes this chain
			' resolve correctly.
			If item.CODATLETASAIDA = iAtletasub Then iAtletasub = queryE(0)
		Next

		Return iAtletasub
	End Function

#End Region

End Class
