' Reads and writes PROFISSIONAL_FILIADO rows in SQLite for objects of csProfissionalfiliadoFields.
' Submit walks a list of these objects and, from each one's Status, builds a parameterised INSERT,
' UPDATE or DELETE, runs it through DBAccess, stores the new rowid after an insert and marks the
' object NoChange. GetDetail by key fills this object, while GetDetail by condition returns new
' objects. Both go through AtualizaCampos, which tells the two cases apart by the caller's
' parameter name on the call stack and maps NULL columns to 0, String.Empty, Date.MinValue or
' False.
Imports System.Data.SQLite

Public Class csProfissionalfiliado
    Inherits csProfissionalfiliadoFields

    ''' <summary>
    ''' Each instance owns its DBAccess; every query and command in this class goes through it.
    ''' </summary>
    Dim ADados As DBAccess = New DBAccess() '// instancia da classe de dados

    ''' <summary>
    ''' Single-record save through the list overload. The array holds a reference to Me, so this
    ''' instance receives the new key and the NoChange status.
    ''' </summary>
    Public Sub Submit()
        Dim oProfissionalfiliadoFields As csProfissionalfiliadoFields() = New csProfissionalfiliadoFields() {Me}
        Submit(oProfissionalfiliadoFields.ToList())
    End Sub

    ''' <summary>
    ''' Builds and runs one SQLiteCommand per changed record, in list order. If ExecuteCommand
    ''' throws, records already executed stay saved and marked NoChange, and the later ones keep
    ''' their pending status.
    ''' </summary>
    Public Sub Submit(csFieldsClass As List(Of csProfissionalfiliadoFields))
        ' Parameter prefix shared by the SQL placeholders and the parameter names, which must
        ' match exactly.
        Dim db As String = "@"
        For Each Cls As csProfissionalfiliadoFields In csFieldsClass
            Dim cmd As New SQLiteCommand
            With cmd
                Select Case Cls.Status
                    ' Continue For inside the Select leaves for the next record without building
                    ' or running a command.
                    Case MConfig.enumDBStatus.NoChange
                        Continue For
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        If Cls.Status = MConfig.enumDBStatus.Add Then
                            ' Lists every column except COD_PROFISSIONAL_FILIADO, which SQLite
                            ' assigns. Each placeholder sits in the same position as its column,
                            ' so adding a column means editing both lists and adding a binding
                            ' below.
                            .CommandText = "INSERT INTO " & _
                                           "PROFISSIONAL_FILIADO(COD_FILIADO,NOM_PROFISSIONAL_FILIADO,COD_FUNCAO_TECNICA,DSC_ENDERECO,NUM_REGISTRO_CONFEDERACAO,NUM_REGISTRO_PROFISSIONAL,DAT_NASCIMENTO,DAT_CTR_INCLUSAO,NUM_IDENTIDADE,NOM_CTR_ACESSO,NOM_CTR_PROCESSO,DSC_NACIONALIDADE,DSC_NATURALIDADE,NUM_TELEFONE,END_EMAIL,NOM_CIDADE,DSC_COMPLEMENTO,SGL_UF,COD_CEP,IMG_FOTO,NOM_APELIDO_PROFISSIONAL_FILIADO,IMG_RUBRICA,IND_ATIVO,NUM_CPF,COD_EXTERNO,DSC_NIVEL_ENTB,NUM_CARTEIRA_ENTB,DAT_INICIO_TREINADOR,NUM_TELEFONE_ALTERNATIVO,NUM_REGISTRO_FEDERACAO,IND_MASCULINO,NOM_PAI,NOM_MAE,NUM_CELULAR,COD_LOCALIDADE,IND_REVALIDACAO,DAT_REVALIDACAO)" & _
                                           "VALUES (" & db & "COD_FILIADO," & db & "NOM_PROFISSIONAL_FILIADO," & db & "COD_FUNCAO_TECNICA," & db & "DSC_ENDERECO," & db & "NUM_REGISTRO_CONFEDERACAO," & db & "NUM_REGISTRO_PROFISSIONAL," & db & "DAT_NASCIMENTO," & db & "DAT_CTR_INCLUSAO," & db & "NUM_IDENTIDADE," & db & "NOM_CTR_ACESSO," & db & "NOM_CTR_PROCESSO," & db & "DSC_NACIONALIDADE," & db & "DSC_NATURALIDADE," & db & "NUM_TELEFONE," & db & "END_EMAIL," & db & "NOM_CIDADE," & db & "DSC_COMPLEMENTO," & db & "SGL_UF," & db & "COD_CEP," & db & "IMG_FOTO," & db & "NOM_APELIDO_PROFISSIONAL_FILIADO," & db & "IMG_RUBRICA," & db & "IND_ATIVO," & db & "NUM_CPF," & db & "COD_EXTERNO," & db & "DSC_NIVEL_ENTB," & db & "NUM_CARTEIRA_ENTB," & db & "DAT_INICIO_TREINADOR," & db & "NUM_TELEFONE_ALTERNATIVO," & db & "NUM_REGISTRO_FEDERACAO," & db & "IND_MASCULINO," & db & "NOM_PAI," & db & "NOM_MAE," & db & "NUM_CELULAR," & db & "COD_LOCALIDADE," & db & "IND_REVALIDACAO," & db & "DAT_REVALIDACAO);"
                            ' Appended so the command yields the rowid of the row just inserted;
                            ' after ExecuteCommand that value becomes the object's key.
                            .CommandText &= "SELECT last_insert_rowid();"
                            .Parameters.Add(db & "COD_PROFISSIONAL_FILIADO", DbType.Int32)
                        Else
                            ' All columns are overwritten. Editing an object that was not first
                            ' filled by GetDetail therefore writes whatever its unset fields hold
                            ' over the stored row.
                            .CommandText = "UPDATE " & _
                                           "PROFISSIONAL_FILIADO SET " & _
                                           "COD_FILIADO = " & db & "COD_FILIADO," & _
                                           "NOM_PROFISSIONAL_FILIADO = " & db & "NOM_PROFISSIONAL_FILIADO," & _
                                           "COD_FUNCAO_TECNICA = " & db & "COD_FUNCAO_TECNICA," & _
                                           "DSC_ENDERECO = " & db & "DSC_ENDERECO," & _
                                           "NUM_REGISTRO_CONFEDERACAO = " & db & "NUM_REGISTRO_CONFEDERACAO," & _
                                           "NUM_REGISTRO_PROFISSIONAL = " & db & "NUM_REGISTRO_PROFISSIONAL," & _
                                           "DAT_NASCIMENTO = " & db & "DAT_NASCIMENTO," & _
                                           "DAT_CTR_INCLUSAO = " & db & "DAT_CTR_INCLUSAO," & _
                                           "NUM_IDENTIDADE = " & db & "NUM_IDENTIDADE," & _
                                           "NOM_CTR_ACESSO = " & db & "NOM_CTR_ACESSO," & _
                                           "NOM_CTR_PROCESSO = " & db & "NOM_CTR_PROCESSO," & _
                                           "DSC_NACIONALIDADE = " & db & "DSC_NACIONALIDADE," & _
                                           "DSC_NATURALIDADE = " & db & "DSC_NATURALIDADE," & _
                                           "NUM_TELEFONE = " & db & "NUM_TELEFONE," & _
                                           "END_EMAIL = " & db & "END_EMAIL," & _
                                           "NOM_CIDADE = " & db & "NOM_CIDADE," & _
                                           "DSC_COMPLEMENTO = " & db & "DSC_COMPLEMENTO," & _
                                           "SGL_UF = " & db & "SGL_UF," & _
                                           "COD_CEP = " & db & "COD_CEP," & _
                                           "IMG_FOTO = " & db & "IMG_FOTO," & _
                                           "NOM_APELIDO_PROFISSIONAL_FILIADO = " & db & "NOM_APELIDO_PROFISSIONAL_FILIADO," & _
                                           "IMG_RUBRICA = " & db & "IMG_RUBRICA," & _
                                           "IND_ATIVO = " & db & "IND_ATIVO," & _
                                           "NUM_CPF = " & db & "NUM_CPF," & _
                                           "COD_EXTERNO = " & db & "COD_EXTERNO," & _
                                           "DSC_NIVEL_ENTB = " & db & "DSC_NIVEL_ENTB," & _
                                           "NUM_CARTEIRA_ENTB = " & db & "NUM_CARTEIRA_ENTB," & _
                                           "DAT_INICIO_TREINADOR = " & db & "DAT_INICIO_TREINADOR," & _
                                           "NUM_TELEFONE_ALTERNATIVO = " & db & "NUM_TELEFONE_ALTERNATIVO," & _
                                           "NUM_REGISTRO_FEDERACAO = " & db & "NUM_REGISTRO_FEDERACAO," & _
                                           "IND_MASCULINO = " & db & "IND_MASCULINO," & _
                                           "NOM_PAI = " & db & "NOM_PAI," & _
                                           "NOM_MAE = " & db & "NOM_MAE," & _
                                           "NUM_CELULAR = " & db & "NUM_CELULAR," & _
                                           "COD_LOCALIDADE = " & db & "COD_LOCALIDADE," & _
                                           "IND_REVALIDACAO = " & db & "IND_REVALIDACAO," & _
                                           "DAT_REVALIDACAO = " & db & "DAT_REVALIDACAO" & _
                                           " WHERE " & _
                                           "COD_PROFISSIONAL_FILIADO = " & db & "COD_PROFISSIONAL_FILIADO"
                            ' The key is bound only for UPDATE, where it selects the row.
                            .Parameters.Add(db & "COD_PROFISSIONAL_FILIADO", DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(db & "COD_PROFISSIONAL_FILIADO").Value = Cls.PKCODPROFISSIONALFILIADO
                        End If

                        ' Values are bound as they stand, with no mapping to DBNull: an empty
                        ' string is stored as '' and Date.MinValue as that date. Example: a row
                        ' with NULL NUM_CPF loads as String.Empty, and after an update the column
                        ' holds '' instead of NULL.
                        .Parameters.Add(db & "COD_FILIADO", DbType.Int32).Value = Cls.CODFILIADO
                        .Parameters.Add(db & "NOM_PROFISSIONAL_FILIADO", DbType.String).Value = Cls.NOMPROFISSIONALFILIADO
                        .Parameters.Add(db & "COD_FUNCAO_TECNICA", DbType.Int32).Value = Cls.CODFUNCAOTECNICA
                        .Parameters.Add(db & "DSC_ENDERECO", DbType.String).Value = Cls.DSCENDERECO
                        .Parameters.Add(db & "NUM_REGISTRO_CONFEDERACAO", DbType.String).Value = Cls.NUMREGISTROCONFEDERACAO
                        .Parameters.Add(db & "NUM_REGISTRO_PROFISSIONAL", DbType.String).Value = Cls.NUMREGISTROPROFISSIONAL
                        .Parameters.Add(db & "DAT_NASCIMENTO", DbType.DateTime).Value = Cls.DATNASCIMENTO
                        .Parameters.Add(db & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = Cls.DATCTRINCLUSAO
                        .Parameters.Add(db & "NUM_IDENTIDADE", DbType.String).Value = Cls.NUMIDENTIDADE
                        .Parameters.Add(db & "NOM_CTR_ACESSO", DbType.String).Value = Cls.NOMCTRACESSO
                        .Parameters.Add(db & "NOM_CTR_PROCESSO", DbType.String).Value = Cls.NOMCTRPROCESSO
                        .Parameters.Add(db & "DSC_NACIONALIDADE", DbType.String).Value = Cls.DSCNACIONALIDADE
                        .Parameters.Add(db & "DSC_NATURALIDADE", DbType.String).Value = Cls.DSCNATURALIDADE
                        .Parameters.Add(db & "NUM_TELEFONE", DbType.String).Value = Cls.NUMTELEFONE
                        .Parameters.Add(db & "END_EMAIL", DbType.String).Value = Cls.ENDEMAIL
                        .Parameters.Add(db & "NOM_CIDADE", DbType.String).Value = Cls.NOMCIDADE
                        .Parameters.Add(db & "DSC_COMPLEMENTO", DbType.String).Value = Cls.DSCCOMPLEMENTO
                        .Parameters.Add(db & "SGL_UF", DbType.String).Value = Cls.SGLUF
                        .Parameters.Add(db & "COD_CEP", DbType.String).Value = Cls.CODCEP
                        .Parameters.Add(db & "IMG_FOTO", DbType.String).Value = Cls.IMGFOTO
                        .Parameters.Add(db & "NOM_APELIDO_PROFISSIONAL_FILIADO", DbType.String).Value = Cls.NOMAPELIDOPROFISSIONALFILIADO
                        ' Binds whatever AtualizaCampos loaded. For a NULL column that is
                        ' DBNull.Value, so the signature stays NULL through a load-and-update
                        ' cycle.
                        .Parameters.Add(db & "IMG_RUBRICA", DbType.Object).Value = Cls.IMGRUBRICA
                        .Parameters.Add(db & "IND_ATIVO", DbType.Boolean).Value = Cls.INDATIVO
                        .Parameters.Add(db & "NUM_CPF", DbType.String).Value = Cls.NUMCPF
                        .Parameters.Add(db & "COD_EXTERNO", DbType.Int32).Value = Cls.CODEXTERNO
                        .Parameters.Add(db & "DSC_NIVEL_ENTB", DbType.String).Value = Cls.DSCNIVELENTB
                        .Parameters.Add(db & "NUM_CARTEIRA_ENTB", DbType.String).Value = Cls.NUMCARTEIRAENTB
                        .Parameters.Add(db & "DAT_INICIO_TREINADOR", DbType.DateTime).Value = Cls.DATINICIOTREINADOR
                        .Parameters.Add(db & "NUM_TELEFONE_ALTERNATIVO", DbType.String).Value = Cls.NUMTELEFONEALTERNATIVO
                        .Parameters.Add(db & "NUM_REGISTRO_FEDERACAO", DbType.Int32).Value = Cls.NUMREGISTROFEDERACAO
                        .Parameters.Add(db & "IND_MASCULINO", DbType.Boolean).Value = Cls.INDMASCULINO
                        .Parameters.Add(db & "NOM_PAI", DbType.String).Value = Cls.NOMPAI
                        .Parameters.Add(db & "NOM_MAE", DbType.String).Value = Cls.NOMMAE
                        .Parameters.Add(db & "NUM_CELULAR", DbType.String).Value = Cls.NUMCELULAR
                        .Parameters.Add(db & "COD_LOCALIDADE", DbType.Int32).Value = Cls.CODLOCALIDADE
                        .Parameters.Add(db & "IND_REVALIDACAO", DbType.Boolean).Value = Cls.INDREVALIDACAO
                        .Parameters.Add(db & "DAT_REVALIDACAO", DbType.DateTime).Value = Cls.DATREVALIDACAO
                    ' DELETE binds only the key; the other fields are ignored.
                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM PROFISSIONAL_FILIADO WHERE COD_PROFISSIONAL_FILIADO = " & db & "COD_PROFISSIONAL_FILIADO"
                        .Parameters.Add(db & "COD_PROFISSIONAL_FILIADO", DbType.Int32).Value = Cls.PKCODPROFISSIONALFILIADO
                End Select
            End With
            ' The result matters only for Add, where it is the value of last_insert_rowid().
            Dim ret As Integer = ADados.ExecuteCommand(cmd, Data.CommandType.Text)
            ' Example: if the insert gets rowid 17, ret is 17 and PKCODPROFISSIONALFILIADO becomes
            ' 17. The setter sees Add rather than NoChange, so it leaves Status for the next line
            ' to reset.
            If Cls.Status = MConfig.enumDBStatus.Add Then Cls.PKCODPROFISSIONALFILIADO = ret
            ' Applies to all three operations. A deleted object also becomes NoChange, so
            ' submitting it again sends nothing.
            Cls.Status = MConfig.enumDBStatus.NoChange
        Next
    End Sub

    ''' <summary>
    ''' Copies DataTable rows into field objects, either as a new list or into Me, depending on
    ''' which GetDetail overload called it.
    ''' </summary>
    Private Function AtualizaCampos(dtbAtualiza As DataTable) As List(Of csProfissionalfiliadoFields)
        ' Frame 1 is the caller. When its first parameter is named sWhere, a new object is built
        ' per row; otherwise every row goes into Me. Renaming that parameter changes which path
        ' GetDetail(String) takes.
        Dim MultReg As Boolean = (New Diagnostics.StackTrace(True).GetFrame(1).GetMethod().GetParameters()(0).Name = "sWhere")
        Dim oCls As csProfissionalfiliadoFields, lCls As List(Of csProfissionalfiliadoFields)
        ' lCls is created only in list mode; otherwise it stays Nothing and is returned as such.
        If MultReg Then lCls = New List(Of csProfissionalfiliadoFields)
        For Each dr As DataRow In dtbAtualiza.Rows
            ' In single mode each row overwrites Me, so the last row wins. With no rows, Me keeps
            ' its old values and status.
            oCls = If(MultReg, New csProfissionalfiliadoFields, Me)
            ' LimpaVar sets Add, and the setters below keep it, because they only change NoChange.
            ' That is why Status is forced to NoChange at the end of the block.
            oCls.LimpaVar()
            With dr
                '//Monta as informces no Fields;
                oCls.PKCODPROFISSIONALFILIADO = IIf(dr("COD_PROFISSIONAL_FILIADO") Is DBNull.Value, 0, dr("COD_PROFISSIONAL_FILIADO"))
                ' Every column goes through IIf because DBNull cannot be converted to the property
                ' types; a NULL becomes the same empty marker that LimpaVar uses.
                oCls.CODFILIADO = IIf(dr("COD_FILIADO") Is DBNull.Value, 0, dr("COD_FILIADO"))
                oCls.NOMPROFISSIONALFILIADO = IIf(dr("NOM_PROFISSIONAL_FILIADO") Is DBNull.Value, String.Empty, dr("NOM_PROFISSIONAL_FILIADO"))
                oCls.CODFUNCAOTECNICA = IIf(dr("COD_FUNCAO_TECNICA") Is DBNull.Value, 0, dr("COD_FUNCAO_TECNICA"))
                oCls.DSCENDERECO = IIf(dr("DSC_ENDERECO") Is DBNull.Value, String.Empty, dr("DSC_ENDERECO"))
                oCls.NUMREGISTROCONFEDERACAO = IIf(dr("NUM_REGISTRO_CONFEDERACAO") Is DBNull.Value, String.Empty, dr("NUM_REGISTRO_CONFEDERACAO"))
                oCls.NUMREGISTROPROFISSIONAL = IIf(dr("NUM_REGISTRO_PROFISSIONAL") Is DBNull.Value, String.Empty, dr("NUM_REGISTRO_PROFISSIONAL"))
                oCls.DATNASCIMENTO = IIf(dr("DAT_NASCIMENTO") Is DBNull.Value, Date.MinValue, dr("DAT_NASCIMENTO"))
                oCls.DATCTRINCLUSAO = IIf(dr("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, dr("DAT_CTR_INCLUSAO"))
                oCls.NUMIDENTIDADE = IIf(dr("NUM_IDENTIDADE") Is DBNull.Value, String.Empty, dr("NUM_IDENTIDADE"))
                oCls.NOMCTRACESSO = IIf(dr("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, dr("NOM_CTR_ACESSO"))
                oCls.NOMCTRPROCESSO = IIf(dr("NOM_CTR_PROCESSO") Is DBNull.Value, String.Empty, dr("NOM_CTR_PROCESSO"))
                oCls.DSCNACIONALIDADE = IIf(dr("DSC_NACIONALIDADE") Is DBNull.Value, String.Empty, dr("DSC_NACIONALIDADE"))
                oCls.DSCNATURALIDADE = IIf(dr("DSC_NATURALIDADE") Is DBNull.Value, String.Empty, dr("DSC_NATURALIDADE"))
                oCls.NUMTELEFONE = IIf(dr("NUM_TELEFONE") Is DBNull.Value, String.Empty, dr("NUM_TELEFONE"))
                oCls.ENDEMAIL = IIf(dr("END_EMAIL") Is DBNull.Value, String.Empty, dr("END_EMAIL"))
                oCls.NOMCIDADE = IIf(dr("NOM_CIDADE") Is DBNull.Value, String.Empty, dr("NOM_CIDADE"))
                oCls.DSCCOMPLEMENTO = IIf(dr("DSC_COMPLEMENTO") Is DBNull.Value, String.Empty, dr("DSC_COMPLEMENTO"))
                oCls.SGLUF = IIf(dr("SGL_UF") Is DBNull.Value, String.Empty, dr("SGL_UF"))
                oCls.CODCEP = IIf(dr("COD_CEP") Is DBNull.Value, String.Empty, dr("COD_CEP"))
                oCls.IMGFOTO = IIf(dr("IMG_FOTO") Is DBNull.Value, String.Empty, dr("IMG_FOTO"))
                oCls.NOMAPELIDOPROFISSIONALFILIADO = IIf(dr("NOM_APELIDO_PROFISSIONAL_FILIADO") Is DBNull.Value, String.Empty, dr("NOM_APELIDO_PROFISSIONAL_FILIADO"))
                ' Copied without a NULL check, so a NULL column leaves DBNull.Value in IMGRUBRICA
                ' rather than Nothing.
                oCls.IMGRUBRICA = dr("IMG_RUBRICA")
                oCls.INDATIVO = IIf(dr("IND_ATIVO") Is DBNull.Value, False, dr("IND_ATIVO"))
                oCls.NUMCPF = IIf(dr("NUM_CPF") Is DBNull.Value, String.Empty, dr("NUM_CPF"))
                oCls.CODEXTERNO = IIf(dr("COD_EXTERNO") Is DBNull.Value, 0, dr("COD_EXTERNO"))
                oCls.DSCNIVELENTB = IIf(dr("DSC_NIVEL_ENTB") Is DBNull.Value, String.Empty, dr("DSC_NIVEL_ENTB"))
                oCls.NUMCARTEIRAENTB = IIf(dr("NUM_CARTEIRA_ENTB") Is DBNull.Value, String.Empty, dr("NUM_CARTEIRA_ENTB"))
                oCls.DATINICIOTREINADOR = IIf(dr("DAT_INICIO_TREINADOR") Is DBNull.Value, Date.MinValue, dr("DAT_INICIO_TREINADOR"))
                oCls.NUMTELEFONEALTERNATIVO = IIf(dr("NUM_TELEFONE_ALTERNATIVO") Is DBNull.Value, String.Empty, dr("NUM_TELEFONE_ALTERNATIVO"))
                oCls.NUMREGISTROFEDERACAO = IIf(dr("NUM_REGISTRO_FEDERACAO") Is DBNull.Value, 0, dr("NUM_REGISTRO_FEDERACAO"))
                oCls.INDMASCULINO = IIf(dr("IND_MASCULINO") Is DBNull.Value, False, dr("IND_MASCULINO"))
                oCls.NOMPAI = IIf(dr("NOM_PAI") Is DBNull.Value, String.Empty, dr("NOM_PAI"))
                oCls.NOMMAE = IIf(dr("NOM_MAE") Is DBNull.Value, String.Empty, dr("NOM_MAE"))
                oCls.NUMCELULAR = IIf(dr("NUM_CELULAR") Is DBNull.Value, String.Empty, dr("NUM_CELULAR"))
                oCls.CODLOCALIDADE = IIf(dr("COD_LOCALIDADE") Is DBNull.Value, 0, dr("COD_LOCALIDADE"))
                oCls.INDREVALIDACAO = IIf(dr("IND_REVALIDACAO") Is DBNull.Value, False, dr("IND_REVALIDACAO"))
                oCls.DATREVALIDACAO = IIf(dr("DAT_REVALIDACAO") Is DBNull.Value, Date.MinValue, dr("DAT_REVALIDACAO"))
                ' Must stay after all the setters, or the loaded object would keep Add and be
                ' inserted again by Submit.
                oCls.Status = MConfig.enumDBStatus.NoChange
            End With

            If MultReg Then lCls.Add(oCls)

        Next

        ' In list mode this holds one object per row and is empty for no rows; in single mode it
        ' is Nothing.
        Return lCls

    End Function

    ''' <summary>
    ''' The first parameter is not named sWhere, so AtualizaCampos fills this object and its return
    ''' value is dropped. If no row has this key, nothing changes, including Status.
    ''' </summary>
    Public Sub GetDetail(PKCODPROFISSIONALFILIADO As Integer)
        Dim sSQL As String = "select * from PROFISSIONAL_FILIADO where cod_PROFISSIONAL_FILIADO = " & PKCODPROFISSIONALFILIADO
        Dim dtbProfissionalfiliado As New DataTable

        dtbProfissionalfiliado = ADados.ConsultarSQL(sSQL)
        AtualizaCampos(dtbProfissionalfiliado)

    End Sub

    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(Optional ByVal sWhere As String = "") As List(Of csProfissionalfiliadoFields)
        ' Because sWhere is Optional with "", a call to GetDetail() with no argument resolves to
        ' this overload and returns every row.
        Dim sSQL As String = "select * from PROFISSIONAL_FILIADO"
        ' The condition is appended verbatim after WHERE and must be complete SQL text.
        If Trim(sWhere) <> String.Empty Then sSQL &= " where " & sWhere
        Dim dtbProfissionalfiliado As New DataTable

        dtbProfissionalfiliado = ADados.ConsultarSQL(sSQL)
        ' Assigns to the function name, which VB uses as the return value; the next line reads it
        ' back.
        GetDetail = (AtualizaCampos(dtbProfissionalfiliado))
        ' Guarantees callers a list, never Nothing; it is empty when no row matched.
        If IsNothing(GetDetail) Then GetDetail = New List(Of csProfissionalfiliadoFields)
    End Function
End Class
