' Maps rows of the PERMISSAO_PERFIL table to and from csPermissaoPerfilFields objects in a SQLite
' database, reaching it only through a DBAccess instance. Submit reads each object's Status to
' pick INSERT, UPDATE or DELETE, then resets the status to NoChange. GetDetail runs a SELECT and
' hands the rows to AtualizaCampos. That method fills either this object or a new list, depending
' on which GetDetail overload called it. Zero keys, Date.MinValue and empty strings go to the
' database as NULL, and come back from NULL as the same values.
Imports DBAccess
Imports System.Data.SQLite
Imports System.Data
Public Class csPermissaoPerfil
    Inherits csPermissaoPerfilFields

    ''' <summary>
    ''' Shared by every query and command this instance runs.
    ''' </summary>
    Private ADados As DBAccess
    Public Sub New()
        ADados = New DBAccess
    End Sub

    'Funções de Banco
    ''' <summary>
    ''' Grava registro na tabela PERMISSAO_PERFIL
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Submit()
        Dim lista As csPermissaoPerfilFields()
        ' Wraps this object in a one-element array so that the single-record save goes through the
        ' same loop as a list.
        lista = {Me} '//Dispara o submit para a lista
        Submit(lista.ToList)
    End Sub
    Public Sub Submit(ByVal csFieldsClass As List(Of csPermissaoPerfilFields))
        For Each classe As csPermissaoPerfilFields In csFieldsClass
            ' Objects that are unchanged send no command to the database.
            If classe.Status = MConfig.enumDBStatus.NoChange Then Continue For
            Dim strParameter As String = "@"
            Dim cmd As New SQLiteCommand
            With cmd
                Select Case classe.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If classe.Status = MConfig.enumDBStatus.Add Then
                            ' The trailing SELECT last_insert_rowid() makes the command yield the
                            ' new row's key, which is read back below.
                            .CommandText = "INSERT INTO PERMISSAO_PERFIL " & _
                                "(COD_ROTINA_SISTEMA,COD_EMPRESA,COD_PERFIL_USUARIO,IND_INCLUSAO,IND_ALTERACAO,IND_EXCLUSAO,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,NOM_CTR_PROCESSO)" & _
                                "VALUES " & _
                                "(" & strParameter & "COD_ROTINA_SISTEMA," & strParameter & "COD_EMPRESA," & strParameter & "COD_PERFIL_USUARIO," & strParameter & "IND_INCLUSAO," & strParameter & "IND_ALTERACAO," & strParameter & "IND_EXCLUSAO," & strParameter & "DAT_CTR_INCLUSAO," & strParameter & "NOM_CTR_ACESSO," & strParameter & "NOM_CTR_PROCESSO);SELECT last_insert_rowid();"
                            .Parameters.Add(strParameter & "COD_PERMISSAO_PERFIL", DbType.Int32)
                        Else
                            .CommandText = "UPDATE PERMISSAO_PERFIL SET " & _
                                "COD_ROTINA_SISTEMA = " & strParameter & "COD_ROTINA_SISTEMA," & _
                                "COD_EMPRESA = " & strParameter & "COD_EMPRESA," & _
                                "COD_PERFIL_USUARIO = " & strParameter & "COD_PERFIL_USUARIO," & _
                                "IND_INCLUSAO = " & strParameter & "IND_INCLUSAO," & _
                                "IND_ALTERACAO = " & strParameter & "IND_ALTERACAO," & _
                                "IND_EXCLUSAO = " & strParameter & "IND_EXCLUSAO," & _
                                "DAT_CTR_INCLUSAO = " & strParameter & "DAT_CTR_INCLUSAO," & _
                                "NOM_CTR_ACESSO = " & strParameter & "NOM_CTR_ACESSO," & _
                                "NOM_CTR_PROCESSO = " & strParameter & "NOM_CTR_PROCESSO" & _
                                " WHERE COD_PERMISSAO_PERFIL  = " & strParameter & "COD_PERMISSAO_PERFIL"
                            ' The key is used only in the WHERE clause, so an UPDATE can never
                            ' change the primary key itself.
                            .Parameters.Add(strParameter & "COD_PERMISSAO_PERFIL", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(strParameter & "COD_PERMISSAO_PERFIL").Value = classe.PKCODPERMISSAOPERFIL
                        End If

                        ' A zero code is stored as NULL. For example, CODEMPRESA = 0 writes NULL,
                        ' while CODEMPRESA = 7 writes 7. AtualizaCampos reads NULL back as 0.
                        .Parameters.Add(strParameter & "COD_ROTINA_SISTEMA", DbType.Int32).Value = IIf(classe.CODROTINASISTEMA = 0, System.DBNull.Value, classe.CODROTINASISTEMA)
                        .Parameters.Add(strParameter & "COD_EMPRESA", DbType.Int32).Value = IIf(classe.CODEMPRESA = 0, System.DBNull.Value, classe.CODEMPRESA)
                        .Parameters.Add(strParameter & "COD_PERFIL_USUARIO", DbType.Int32).Value = IIf(classe.CODPERFILUSUARIO = 0, System.DBNull.Value, classe.CODPERFILUSUARIO)
                        .Parameters.Add(strParameter & "IND_INCLUSAO", DbType.Boolean).Value = classe.INDINCLUSAO
                        .Parameters.Add(strParameter & "IND_ALTERACAO", DbType.Boolean).Value = classe.INDALTERACAO
                        .Parameters.Add(strParameter & "IND_EXCLUSAO", DbType.Boolean).Value = classe.INDEXCLUSAO
                        ' Date.MinValue, which is also what LimpaVar leaves in the field, is
                        ' written as NULL.
                        .Parameters.Add(strParameter & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(classe.DATCTRINCLUSAO = Date.MinValue, System.DBNull.Value, classe.DATCTRINCLUSAO)
                        ' Empty names become NULL. The sizes 80 and 40 are set on the parameters
                        ' here.
                        .Parameters.Add(strParameter & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(classe.NOMCTRACESSO = String.Empty, System.DBNull.Value, classe.NOMCTRACESSO)
                        .Parameters.Add(strParameter & "NOM_CTR_PROCESSO", DbType.String, 40).Value = IIf(classe.NOMCTRPROCESSO = String.Empty, System.DBNull.Value, classe.NOMCTRPROCESSO)

                    Case MConfig.enumDBStatus.Delete
                        ' A delete uses only the primary key, and ignores every other field.
                        .CommandText = "DELETE FROM PERMISSAO_PERFIL WHERE COD_PERMISSAO_PERFIL = " & strParameter & "COD_PERMISSAO_PERFIL"
                        .Parameters.Add(strParameter & "COD_PERMISSAO_PERFIL", DbType.Int32).Value = classe.PKCODPERMISSAOPERFIL
                End Select
            End With
            ' The integer returned is kept as the new key only for Add, below. For Edit and Delete
            ' it is discarded.
            Dim iNovaChave As Integer = ADados.ExecuteCommand(cmd, CommandType.Text)
            ' The status is still Add at this point, because setting the key only promotes
            ' NoChange to Edit.
            If classe.Status = MConfig.enumDBStatus.Add Then classe.PKCODPERMISSAOPERFIL = iNovaChave
            ' Marks the object as saved, so a second Submit with no changes in between sends
            ' nothing.
            classe.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub
    ''' <summary>
    ''' Carrega os campos da classe com os dados da tabela informada.
    ''' </summary>
    ''' <remarks></remarks>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csPermissaoPerfilFields)
        Dim lista As List(Of csPermissaoPerfilFields)
        ' Reads the name of the caller's first parameter. When the call comes from the
        ' GetDetail(sWhere) overload, each row becomes a new object in a returned list. Otherwise
        ' the rows are loaded into Me and Nothing is returned.
        Dim isListaCriticas As Boolean = New StackTrace(True).GetFrame(1).GetMethod.GetParameters(0).Name = "sWhere"
        If isListaCriticas Then lista = New List(Of csPermissaoPerfilFields)

        For Each dtrLinha As DataRow In dtbAtualiza.Rows
            Dim classe As csPermissaoPerfilFields
            ' In single-object mode every row overwrites Me, so with several rows only the last
            ' one remains.
            If isListaCriticas Then classe = New csPermissaoPerfilFields Else classe = Me
            With classe
                ' LimpaVar sets the status to Add. The setters below then leave it as Add, because
                ' they only promote NoChange.
                .LimpaVar()
                ' NULL columns become 0, Date.MinValue or an empty string, which matches how
                ' Submit writes those values.
                .PKCODPERMISSAOPERFIL = IIf(dtrLinha("COD_PERMISSAO_PERFIL") Is DBNull.Value, 0, dtrLinha("COD_PERMISSAO_PERFIL"))
                .CODROTINASISTEMA = IIf(dtrLinha("COD_ROTINA_SISTEMA") Is DBNull.Value, 0, dtrLinha("COD_ROTINA_SISTEMA"))
                .CODEMPRESA = IIf(dtrLinha("COD_EMPRESA") Is DBNull.Value, 0, dtrLinha("COD_EMPRESA"))
                .CODPERFILUSUARIO = IIf(dtrLinha("COD_PERFIL_USUARIO") Is DBNull.Value, 0, dtrLinha("COD_PERFIL_USUARIO"))
                ' Boolean columns are read by turning the value into a string and letting Visual
                ' Basic convert it to Boolean.
                .INDINCLUSAO = dtrLinha("IND_INCLUSAO") & ""
                .INDALTERACAO = dtrLinha("IND_ALTERACAO") & ""
                .INDEXCLUSAO = dtrLinha("IND_EXCLUSAO") & ""
                .DATCTRINCLUSAO = IIf(dtrLinha("DAT_CTR_INCLUSAO") Is DBNull.Value, System.DateTime.MinValue, dtrLinha("DAT_CTR_INCLUSAO"))
                .NOMCTRACESSO = dtrLinha("NOM_CTR_ACESSO") & ""
                .NOMCTRPROCESSO = dtrLinha("NOM_CTR_PROCESSO") & ""

                ' A freshly loaded record counts as unchanged until one of its properties is set.
                .Status = MConfig.enumDBStatus.NoChange
            End With
            If isListaCriticas Then lista.Add(classe)
        Next
        Return lista
    End Function
    Public Sub GetDetail(ByVal PKCODPERMISSAOPERFIL As Integer)
        Dim strSQL As String
        ' The integer key is placed straight into the SQL text. If no row matches, the fields keep
        ' their current values.
        strSQL = "select * from permissao_perfil where cod_permissao_perfil = " & PKCODPERMISSAOPERFIL

        Dim dtbDados As New DataTable
        dtbDados = ADados.ConsultarSQL(strSQL)
        AtualizaCampos(dtbDados)
    End Sub
    ''' <summary>
    ''' NoInlining keeps this method as a real stack frame, which the parameter-name check in
    ''' AtualizaCampos depends on.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csPermissaoPerfilFields)
        Dim strSQL As String
        strSQL = "select * from permissao_perfil "
        ' A blank filter selects every row. Any other text is appended after WHERE exactly as it
        ' was given.
        If Trim(sWhere) <> String.Empty Then strSQL &= " where " & sWhere

        Dim dtbDados As New DataTable
        dtbDados = ADados.ConsultarSQL(strSQL)
        GetDetail = AtualizaCampos(dtbDados)
        ' Guarantees the caller receives a list, even when there are no rows.
        If IsNothing(GetDetail) Then GetDetail = New List(Of csPermissaoPerfilFields)
    End Function
End Class
