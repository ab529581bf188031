' Saves affiliate records to the SQLite table Filiado and loads them back. The class inherits its
' field holder, so each instance is itself a record. Submit reads each record's Status to choose
' INSERT, UPDATE or DELETE, runs the command through a DBAccess instance, stores any new key and
' resets Status to NoChange. Both GetDetail overloads hand their query result to AtualizaCampos.
' It checks which overload called it: for the key lookup it fills the current instance, and for a
' where clause it builds a new list. Empty strings, zero codes and default dates are written as
' NULL, and NULL is read back as those same defaults, so values survive a round trip.
Imports System.Data.SQLite

Imports DBAccess
Public Class csFiliado
    Inherits csFiliadoFields

    ''' <summary>
    ''' Each instance has its own DBAccess, and every query and command the class sends goes through
    ''' it.
    ''' </summary>
    Private ADados As New DBAccess

    ''' <summary>
    ''' Wraps the current instance in a one-element array so a single record goes through the same
    ''' code as a list.
    ''' </summary>
    Public Sub Submit()
        Dim aFields As csFiliadoFields() = {Me}
        Call Submit(aFields.ToList())
    End Sub

    ''' <summary>
    ''' Records are handled in list order, each with its own command. If ExecuteCommand throws, the
    ''' loop stops: earlier records have already run and are marked NoChange, and the failing record
    ''' keeps its status, so a later Submit retries it and everything after it.
    ''' </summary>
    Public Sub Submit(ByVal csFieldsClass As List(Of csFiliadoFields))
        Dim cmd As SQLiteCommand
        ' The same prefix is used in the SQL text and in the parameter names, so every placeholder
        ' matches the name it is bound by.
        Dim pParam As String = "@"

        For Each field As csFiliadoFields In csFieldsClass
            If field.Status = MConfig.enumDBStatus.NoChange Then Continue For
            cmd = New SQLiteCommand()
            ' Holds whatever ExecuteCommand returns, but only an Add uses it.
            Dim nPK As Integer
            With cmd
                Select Case field.Status
                    Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
                        ' Add and Edit share all the column bindings below. Only the SQL text and
                        ' the handling of the key differ.
                        If field.Status = MConfig.enumDBStatus.Add Then
                            ' The placeholders are named, and each one is bound by that same name
                            ' further down.
                            .CommandText = "INSERT INTO Filiado(NOM_RAZAO_SOCIAL,COD_CPF_CNPJ,DSC_ENDERECO,NUM_TELEFONE,NOM_PRESIDENTE,NOM_DIRETOR_BASQUETE,DAT_FILIACAO,IND_APROVADO,DAT_CTR_INCLUSAO,NOM_CTR_ACESSO,END_EMAIL,END_SITE,IMG_LOGO,IMG_UNIFORME,IMG_BANDEIRA,IND_ATIVO,NOM_FANTASIA,NOM_CIDADE,DSC_COMPLEMENTO,SGL_UF,COD_CEP,COD_FEDERACAO,dsc_tipo_filiado,COD_TIPO_FILIADO,IND_CONVIDADO)" & _
                                        "VALUES (" & _
                                         pParam & "NOM_RAZAO_SOCIAL," & _
                                         pParam & "COD_CPF_CNPJ," & _
                                         pParam & "DSC_ENDERECO," & _
                                         pParam & "NUM_TELEFONE," & _
                                         pParam & "NOM_PRESIDENTE," & _
                                         pParam & "NOM_DIRETOR_BASQUETE," & _
                                         pParam & "DAT_FILIACAO," & _
                                         pParam & "IND_APROVADO," & _
                                         pParam & "DAT_CTR_INCLUSAO," & _
                                         pParam & "NOM_CTR_ACESSO," & _
                                         pParam & "END_EMAIL," & _
                                         pParam & "END_SITE," & _
                                         pParam & "IMG_LOGO," & _
                                         pParam & "IMG_UNIFORME," & _
                                         pParam & "IMG_BANDEIRA," & _
                                         pParam & "IND_ATIVO," & _
                                         pParam & "NOM_FANTASIA," & _
                                         pParam & "NOM_CIDADE," & _
                                         pParam & "DSC_COMPLEMENTO," & _
                                         pParam & "SGL_UF," & _
                                         pParam & "COD_CEP," & _
                                         pParam & "COD_FEDERACAO," & _
                                         pParam & "dsc_tipo_filiado," & _
                                         pParam & "COD_TIPO_FILIADO," & _
                                         pParam & "IND_CONVIDADO);"

                            ' A second statement on the same command returns the rowid the insert
                            ' just generated. The value ExecuteCommand returns then becomes the
                            ' record's key.
                            .CommandText &= "SELECT last_insert_rowid();"
                            .Parameters.Add(pParam & "COD_FILIADO", Data.DbType.Int32)

                        Else

                            ' Every column is rewritten from the record, not only the ones that
                            ' changed. The row is found by PKCODFILIADO.
                            .CommandText = "UPDATE Filiado SET " & _
                                        "NOM_RAZAO_SOCIAL = " & pParam & "NOM_RAZAO_SOCIAL," & _
                                        "COD_CPF_CNPJ = " & pParam & "COD_CPF_CNPJ," & _
                                        "DSC_ENDERECO = " & pParam & "DSC_ENDERECO," & _
                                        "NUM_TELEFONE = " & pParam & "NUM_TELEFONE," & _
                                        "NOM_PRESIDENTE = " & pParam & "NOM_PRESIDENTE," & _
                                        "NOM_DIRETOR_BASQUETE = " & pParam & "NOM_DIRETOR_BASQUETE," & _
                                        "DAT_FILIACAO = " & pParam & "DAT_FILIACAO," & _
                                        "IND_APROVADO = " & pParam & "IND_APROVADO," & _
                                        "DAT_CTR_INCLUSAO = " & pParam & "DAT_CTR_INCLUSAO," & _
                                        "NOM_CTR_ACESSO = " & pParam & "NOM_CTR_ACESSO," & _
                                        "END_EMAIL = " & pParam & "END_EMAIL," & _
                                        "END_SITE = " & pParam & "END_SITE," & _
                                        "IMG_LOGO = " & pParam & "IMG_LOGO," & _
                                        "IMG_UNIFORME = " & pParam & "IMG_UNIFORME," & _
                                        "IMG_BANDEIRA = " & pParam & "IMG_BANDEIRA," & _
                                        "IND_ATIVO = " & pParam & "IND_ATIVO," & _
                                        "NOM_FANTASIA = " & pParam & "NOM_FANTASIA," & _
                                        "NOM_CIDADE = " & pParam & "NOM_CIDADE," & _
                                        "DSC_COMPLEMENTO = " & pParam & "DSC_COMPLEMENTO," & _
                                        "SGL_UF = " & pParam & "SGL_UF," & _
                                        "COD_CEP = " & pParam & "COD_CEP," & _
                                        "COD_FEDERACAO = " & pParam & "COD_FEDERACAO," & _
                                        "dsc_tipo_filiado = " & pParam & "dsc_tipo_filiado," & _
                                        "COD_TIPO_FILIADO = " & pParam & "COD_TIPO_FILIADO," & _
                                        "IND_CONVIDADO = " & pParam & "IND_CONVIDADO" & _
                                        " WHERE COD_FILIADO = " & pParam & "COD_FILIADO"

                            .Parameters.Add(pParam & "COD_FILIADO", Data.DbType.Int32).Direction = ParameterDirection.Input
                            .Parameters(pParam & "COD_FILIADO").Value = field.PKCODFILIADO
                        End If

                        ' An empty text field is stored as NULL. For example, an empty NUMTELEFONE
                        ' is saved as NULL and read back as an empty string by AtualizaCampos.
                        .Parameters.Add(pParam & "NOM_RAZAO_SOCIAL", Data.DbType.String).Value = IIf(field.NOMRAZAOSOCIAL = String.Empty, DBNull.Value, field.NOMRAZAOSOCIAL)
                        .Parameters.Add(pParam & "COD_CPF_CNPJ", Data.DbType.String).Value = IIf(field.CODCPFCNPJ = String.Empty, DBNull.Value, field.CODCPFCNPJ)
                        .Parameters.Add(pParam & "DSC_ENDERECO", Data.DbType.String).Value = IIf(field.DSCENDERECO = String.Empty, DBNull.Value, field.DSCENDERECO)
                        .Parameters.Add(pParam & "NUM_TELEFONE", Data.DbType.String).Value = IIf(field.NUMTELEFONE = String.Empty, DBNull.Value, field.NUMTELEFONE)
                        .Parameters.Add(pParam & "NOM_PRESIDENTE", Data.DbType.String).Value = IIf(field.NOMPRESIDENTE = String.Empty, DBNull.Value, field.NOMPRESIDENTE)
                        .Parameters.Add(pParam & "NOM_DIRETOR_BASQUETE", Data.DbType.String).Value = IIf(field.NOMDIRETORBASQUETE = String.Empty, DBNull.Value, field.NOMDIRETORBASQUETE)
                        ' A date equal to Nothing, the default Date value, is stored as NULL. On
                        ' read, NULL becomes Date.MinValue, which also equals Nothing, so the
                        ' round trip stays stable.
                        .Parameters.Add(pParam & "DAT_FILIACAO", Data.DbType.DateTime).Value = IIf(field.DATFILIACAO = Nothing, DBNull.Value, field.DATFILIACAO)
                        ' Flags are never NULL on write. The stored value is exactly the record's
                        ' Boolean.
                        .Parameters.Add(pParam & "IND_APROVADO", Data.DbType.Boolean).Value = field.INDAPROVADO
                        .Parameters.Add(pParam & "DAT_CTR_INCLUSAO", Data.DbType.DateTime).Value = IIf(field.DATCTRINCLUSAO = Nothing, DBNull.Value, field.DATCTRINCLUSAO)
                        .Parameters.Add(pParam & "NOM_CTR_ACESSO", Data.DbType.String).Value = IIf(field.NOMCTRACESSO = String.Empty, DBNull.Value, field.NOMCTRACESSO)
                        .Parameters.Add(pParam & "END_EMAIL", Data.DbType.String).Value = IIf(field.ENDEMAIL = String.Empty, DBNull.Value, field.ENDEMAIL)
                        .Parameters.Add(pParam & "END_SITE", Data.DbType.String).Value = IIf(field.ENDSITE = String.Empty, DBNull.Value, field.ENDSITE)
                        .Parameters.Add(pParam & "IMG_LOGO", Data.DbType.String).Value = IIf(field.IMGLOGO = String.Empty, DBNull.Value, field.IMGLOGO)
                        .Parameters.Add(pParam & "IMG_UNIFORME", Data.DbType.String).Value = IIf(field.IMGUNIFORME = String.Empty, DBNull.Value, field.IMGUNIFORME)
                        .Parameters.Add(pParam & "IMG_BANDEIRA", Data.DbType.String).Value = IIf(field.IMGBANDEIRA = String.Empty, DBNull.Value, field.IMGBANDEIRA)
                        .Parameters.Add(pParam & "IND_ATIVO", Data.DbType.Boolean).Value = field.INDATIVO
                        .Parameters.Add(pParam & "NOM_FANTASIA", Data.DbType.String).Value = IIf(field.NOMFANTASIA = String.Empty, DBNull.Value, field.NOMFANTASIA)
                        .Parameters.Add(pParam & "NOM_CIDADE", Data.DbType.String).Value = IIf(field.NOMCIDADE = String.Empty, DBNull.Value, field.NOMCIDADE)
                        .Parameters.Add(pParam & "DSC_COMPLEMENTO", Data.DbType.String).Value = IIf(field.DSCCOMPLEMENTO = String.Empty, DBNull.Value, field.DSCCOMPLEMENTO)
                        .Parameters.Add(pParam & "SGL_UF", Data.DbType.String).Value = IIf(field.SGLUF = String.Empty, DBNull.Value, field.SGLUF)
                        ' A code of 0 is stored as NULL, and NULL is read back as 0. So a real
                        ' value of 0 cannot be told apart from a missing one.
                        .Parameters.Add(pParam & "COD_CEP", Data.DbType.Int32).Value = IIf(field.CODCEP = 0, DBNull.Value, field.CODCEP)
                        .Parameters.Add(pParam & "COD_FEDERACAO", Data.DbType.Int32).Value = IIf(field.CODFEDERACAO = 0, DBNull.Value, field.CODFEDERACAO)
                        .Parameters.Add(pParam & "dsc_tipo_filiado", Data.DbType.String).Value = IIf(field.dsctipofiliado = String.Empty, DBNull.Value, field.dsctipofiliado)
                        .Parameters.Add(pParam & "COD_TIPO_FILIADO", Data.DbType.Int32).Value = IIf(field.CODTIPOFILIADO = 0, DBNull.Value, field.CODTIPOFILIADO)
                        .Parameters.Add(pParam & "IND_CONVIDADO", Data.DbType.Boolean).Value = field.INDCONVIDADO
                    ' A delete binds only the key. The other fields of the record are ignored.
                    Case MConfig.enumDBStatus.Delete
                        .CommandText = "DELETE FROM Filiado WHERE COD_FILIADO = " & pParam & "COD_FILIADO"
                        .Parameters.Add(pParam & "COD_FILIADO", Data.DbType.Int32).Value = field.PKCODFILIADO
                End Select
            End With

            ' Runs for every record whose status reached this point.
            nPK = ADados.ExecuteCommand(cmd, CommandType.Text)

            ' Only an insert writes the key back. A later Edit or Delete on the same object then
            ' targets the row that was just created.
            If field.Status = MConfig.enumDBStatus.Add Then
                field.PKCODFILIADO = nPK
            End If

            ' Marks the record as saved, so calling Submit again sends nothing until it changes.
            field.Status = MConfig.enumDBStatus.NoChange

        Next

    End Sub

    ''' <summary>
    ''' Copies DataTable rows into records. In list mode it returns a new object per row. Otherwise
    ''' it fills Me and returns Nothing.
    ''' </summary>
    Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csFiliadoFields)
        Dim bIsGetList As Boolean
        Dim pRetorno As List(Of csFiliadoFields)
        Dim p_csFields As csFiliadoFields

        ' Looks at the first parameter of the method that called this one. If it is named sWhere,
        ' the caller is the where-clause GetDetail and list mode is used. Any other caller,
        ' including the key-based GetDetail, gets the fill-Me mode. Renaming that parameter would
        ' change the behaviour.
        bIsGetList = (New System.Diagnostics.StackTrace(True).GetFrame(1).GetMethod().GetParameters()(0).Name = "sWhere")

        If bIsGetList Then pRetorno = New List(Of csFiliadoFields)()

        ' In fill-Me mode, several rows overwrite Me one after another and the last row wins. Zero
        ' rows leave Me exactly as it was, because nothing inside the loop runs.
        For Each dtbRow As DataRow In dtbAtualiza.Rows
            If bIsGetList Then
                p_csFields = New csFiliadoFields()
            Else
                p_csFields = Me
            End If

            p_csFields.LimpaVar()

            With dtbRow
                ' Each NULL maps to the same default the write side turns back into NULL: an empty
                ' string for text, 0 for codes, Date.MinValue for dates and False for flags. IIf
                ' returns an Object, which is converted when it is assigned.
                p_csFields.PKCODFILIADO = IIf(.Item("COD_FILIADO") Is DBNull.Value, 0, .Item("COD_FILIADO"))
                p_csFields.NOMRAZAOSOCIAL = IIf(.Item("NOM_RAZAO_SOCIAL") Is DBNull.Value, String.Empty, .Item("NOM_RAZAO_SOCIAL"))
                p_csFields.CODCPFCNPJ = IIf(.Item("COD_CPF_CNPJ") Is DBNull.Value, String.Empty, .Item("COD_CPF_CNPJ"))
                p_csFields.DSCENDERECO = IIf(.Item("DSC_ENDERECO") Is DBNull.Value, String.Empty, .Item("DSC_ENDERECO"))
                p_csFields.NUMTELEFONE = IIf(.Item("NUM_TELEFONE") Is DBNull.Value, String.Empty, .Item("NUM_TELEFONE"))
                p_csFields.NOMPRESIDENTE = IIf(.Item("NOM_PRESIDENTE") Is DBNull.Value, String.Empty, .Item("NOM_PRESIDENTE"))
                p_csFields.NOMDIRETORBASQUETE = IIf(.Item("NOM_DIRETOR_BASQUETE") Is DBNull.Value, String.Empty, .Item("NOM_DIRETOR_BASQUETE"))
                p_csFields.DATFILIACAO = IIf(.Item("DAT_FILIACAO") Is DBNull.Value, Date.MinValue, .Item("DAT_FILIACAO"))
                p_csFields.INDAPROVADO = IIf(.Item("IND_APROVADO") Is DBNull.Value, False, .Item("IND_APROVADO"))
                p_csFields.DATCTRINCLUSAO = IIf(.Item("DAT_CTR_INCLUSAO") Is DBNull.Value, Date.MinValue, .Item("DAT_CTR_INCLUSAO"))
                p_csFields.NOMCTRACESSO = IIf(.Item("NOM_CTR_ACESSO") Is DBNull.Value, String.Empty, .Item("NOM_CTR_ACESSO"))
                p_csFields.ENDEMAIL = IIf(.Item("END_EMAIL") Is DBNull.Value, String.Empty, .Item("END_EMAIL"))
                p_csFields.ENDSITE = IIf(.Item("END_SITE") Is DBNull.Value, String.Empty, .Item("END_SITE"))
                p_csFields.IMGLOGO = IIf(.Item("IMG_LOGO") Is DBNull.Value, String.Empty, .Item("IMG_LOGO"))
                p_csFields.IMGUNIFORME = IIf(.Item("IMG_UNIFORME") Is DBNull.Value, String.Empty, .Item("IMG_UNIFORME"))
                p_csFields.IMGBANDEIRA = IIf(.Item("IMG_BANDEIRA") Is DBNull.Value, String.Empty, .Item("IMG_BANDEIRA"))
                p_csFields.INDATIVO = IIf(.Item("IND_ATIVO") Is DBNull.Value, False, .Item("IND_ATIVO"))
                p_csFields.NOMFANTASIA = IIf(.Item("NOM_FANTASIA") Is DBNull.Value, String.Empty, .Item("NOM_FANTASIA"))
                p_csFields.NOMCIDADE = IIf(.Item("NOM_CIDADE") Is DBNull.Value, String.Empty, .Item("NOM_CIDADE"))
                p_csFields.DSCCOMPLEMENTO = IIf(.Item("DSC_COMPLEMENTO") Is DBNull.Value, String.Empty, .Item("DSC_COMPLEMENTO"))
                p_csFields.SGLUF = IIf(.Item("SGL_UF") Is DBNull.Value, String.Empty, .Item("SGL_UF"))
                p_csFields.CODCEP = IIf(.Item("COD_CEP") Is DBNull.Value, 0, .Item("COD_CEP"))
                p_csFields.CODFEDERACAO = IIf(.Item("COD_FEDERACAO") Is DBNull.Value, 0, .Item("COD_FEDERACAO"))
                p_csFields.dsctipofiliado = IIf(.Item("dsc_tipo_filiado") Is DBNull.Value, String.Empty, .Item("dsc_tipo_filiado"))
                p_csFields.CODTIPOFILIADO = IIf(.Item("COD_TIPO_FILIADO") Is DBNull.Value, 0, .Item("COD_TIPO_FILIADO"))
                p_csFields.INDCONVIDADO = IIf(.Item("IND_CONVIDADO") Is DBNull.Value, False, .Item("IND_CONVIDADO"))

                ' Freshly loaded records are marked unchanged, so Submit skips them until a caller
                ' changes their Status.
                p_csFields.Status = MConfig.enumDBStatus.NoChange
            End With

            ' Only list mode collects the rows. In fill-Me mode the single object is Me itself.
            If bIsGetList Then pRetorno.Add(p_csFields)

        Next

        Return pRetorno
    End Function

    ''' <summary>
    ''' Loads the row with the given key into this instance. The integer is placed into the SQL text
    ''' as a number. If no row matches, the instance keeps its previous values and Status.
    ''' </summary>
    Public Sub GetDetail(ByVal PKCODFILIADO As Integer)
        Dim Sql As String = "select * from Filiado where cod_Filiado = " & CStr(PKCODFILIADO)
        Dim dtbRetorno As New DataTable

        dtbRetorno = ADados.ConsultarSQL(Sql)

        Call AtualizaCampos(dtbRetorno)

    End Sub


    ''' <summary>
    ''' Blocking inlining keeps this method as its own stack frame. That lets AtualizaCampos find
    ''' the sWhere parameter when it inspects its caller.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetDetail(ByVal sWhere As String) As List(Of csFiliadoFields)
        Dim pRetorno As List(Of csFiliadoFields)
        Dim Sql As String = "select * from Filiado"
        ' A blank, whitespace-only or Nothing filter loads every row, since Trim turns Nothing
        ' into an empty string. Any other text is appended after "where" as it stands, so it must
        ' be a complete SQL condition on Filiado's columns.
        If Trim(sWhere) <> String.Empty Then Sql &= " where " & sWhere
        Dim dtbRetorno As New DataTable

        dtbRetorno = ADados.ConsultarSQL(Sql)
        pRetorno = AtualizaCampos(dtbRetorno)

        ' Makes sure callers always get a list. An empty table yields an empty list rather than
        ' Nothing.
        If IsNothing(pRetorno) Then pRetorno = New List(Of csFiliadoFields)()

        Return pRetorno

    End Function


End Class
