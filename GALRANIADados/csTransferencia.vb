''' <summary>
''' Reads and writes rows of the TRANSFERENCIA table through a DBAccess helper, with each object
''' carrying one row's fields and a Status that decides what happens to it. Submit walks a list of
''' field objects and, by Status, builds a parameterized INSERT, UPDATE or DELETE for each one. It
''' then runs the command, stores the new key after an insert, and resets Status to NoChange. Both
''' GetDetail overloads query the table and hand the resulting DataTable to AtualizaCampos.
''' AtualizaCampos looks at which overload called it: the string overload gets back a new list of
''' field objects, while the integer overload has the row copied into this object. Loaded objects
''' come back with Status NoChange, so a following Submit writes nothing until a caller changes
''' Status.
''' </summary>
Public Class csTransferencia
   Inherits csTransferenciaFields
   ''' <summary>
   ''' Every query and command issued by this object goes through this one DBAccess instance,
   ''' created along with the object.
   ''' </summary>
   Dim ADados As New DBAccess

   ''' <summary>
   ''' Wraps this object in a one-item list so a single record follows exactly the same path as a
   ''' batch; the Status and key updates made by the batch method land on Me.
   ''' </summary>
   Public Sub Submit()
      Dim csSubmit As New List(Of csTransferenciaFields)
      csSubmit.Add(Me)
      Submit(csSubmit)
   End Sub

   ''' <summary>
   ''' Records are handled one at a time in list order, each with its own fresh command that is
   ''' executed before the next record is looked at. If an execution throws, the records already
   ''' processed keep their new Status and key, and the rest are left as they were.
   ''' </summary>
   Public Sub Submit(ByVal csFieldsClass As List(Of csTransferenciaFields))
      ' Prefix placed before every parameter name, both in the SQL text and in the Parameters
      ' collection, so the two always match; changing it here changes both sides together.
      Dim sDB As String = "@"
      Dim cmd As SQLite.SQLiteCommand

      For Each FieldClass As csTransferenciaFields In csFieldsClass
         ' Records marked NoChange are skipped without building a command, so calling Submit twice
         ' in a row writes each changed record only once.
         If FieldClass.Status = MConfig.enumDBStatus.NoChange Then Continue For
         cmd = New SQLite.SQLiteCommand

         With cmd
            Select Case FieldClass.Status
            Case MConfig.enumDBStatus.Add, MConfig.enumDBStatus.Edit
               If FieldClass.Status = MConfig.enumDBStatus.Add Then
                  ' The statement ends with SELECT last_insert_rowid(), which gives the rowid
                  ' SQLite just generated for this insert, so the table key does not have to be
                  ' supplied by the caller.
                  .CommandText = "INSERT INTO TRANSFERENCIA " & _
                                    "(" & _
                                    "DAT_ULTIMATRANSF," & _
                                    "DAT_ULTIMOJOGO," & _
                                    "IND_ESTAGIO," & _
                                    "IND_PENA," & _
                                    "COD_ATLETA," & _
                                    "NOM_FILIADOATUAL," & _
                                    "NOM_FILIADODESTINO," & _
                                    "DAT_ESTAGIO," & _
                                    "DAT_PENA," & _
                                    "DAT_TRANSFERENCIA," & _
                                    "NOM_CTR_ACESSO," & _
                                    "DAT_CTR_INCLUSAO," & _
                                    "PERIODO_INSCRICAO," & _
                                    "TIPO_TRANSF," & _
                                    "DSC_END," & _
                                    "NOM_ATLETA," & _
                                    "NACIONALIDADE_ATLETA," & _
                                    "DAT_NASCIMENTO," & _
                                    "NOM_PAI," & _
                                    "NOM_MAE," & _
                                    "LOCAL_NASCIMENTO," & _
                                    "ESTADO_CIVIL," & _
                                    "PASSAPORTE_ATLETA," & _
                                    "PAIS_ATLETA," & _
                                    "NOM_CLUBE_ANTIGO," & _
                                    "CIDADE_CLUBE_ANTIGO," & _
                                    "PAIS_CLUBE_ANTIGO," & _
                                    "IMG_FOTO," & _
                                    "CIDADE_CLUBE," & _
                                    "ESTADO_CLUBE," & _
                                    "DAT_INICIO_INSCRICAO," & _
                                    "DAT_TERMINO_INSCRICAO," & _
                                    "DAT_SAIDA," & _
                                    "DAT_ENTRADA," & _
                                    "COD_FILIADOATUAL," & _
                                    "COD_FILIADODESTINO," & _
                                    "FEDERACAO_DESTINO," & _
                                    "FEDERACAO_ATUAL" & _
                                    ")" & _
                                 "VALUES " & _
                                    "(" & _
                                    sDB & "DAT_ULTIMATRANSF," & _
                                    sDB & "DAT_ULTIMOJOGO," & _
                                    sDB & "IND_ESTAGIO," & _
                                    sDB & "IND_PENA," & _
                                    sDB & "COD_ATLETA," & _
                                    sDB & "NOM_FILIADOATUAL," & _
                                    sDB & "NOM_FILIADODESTINO," & _
                                    sDB & "DAT_ESTAGIO," & _
                                    sDB & "DAT_PENA," & _
                                    sDB & "DAT_TRANSFERENCIA," & _
                                    sDB & "NOM_CTR_ACESSO," & _
                                    sDB & "DAT_CTR_INCLUSAO," & _
                                    sDB & "PERIODO_INSCRICAO," & _
                                    sDB & "TIPO_TRANSF," & _
                                    sDB & "DSC_END," & _
                                    sDB & "NOM_ATLETA," & _
                                    sDB & "NACIONALIDADE_ATLETA," & _
                                    sDB & "DAT_NASCIMENTO," & _
                                    sDB & "NOM_PAI," & _
                                    sDB & "NOM_MAE," & _
                                    sDB & "LOCAL_NASCIMENTO," & _
                                    sDB & "ESTADO_CIVIL," & _
                                    sDB & "PASSAPORTE_ATLETA," & _
                                    sDB & "PAIS_ATLETA," & _
                                    sDB & "NOM_CLUBE_ANTIGO," & _
                                    sDB & "CIDADE_CLUBE_ANTIGO," & _
                                    sDB & "PAIS_CLUBE_ANTIGO," & _
                                    sDB & "IMG_FOTO," & _
                                    sDB & "CIDADE_CLUBE," & _
                                    sDB & "ESTADO_CLUBE," & _
                                    sDB & "DAT_INICIO_INSCRICAO," & _
                                    sDB & "DAT_TERMINO_INSCRICAO," & _
                                    sDB & "DAT_SAIDA," & _
                                    sDB & "DAT_ENTRADA," & _
                                    sDB & "COD_FILIADOATUAL," & _
                                    sDB & "COD_FILIADODESTINO," & _
                                    sDB & "FEDERACAO_DESTINO," & _
                                    sDB & "FEDERACAO_ATUAL" & _
                                    ");SELECT last_insert_rowid();"
                  ' A key parameter is added for the insert with no value assigned, and the insert
                  ' text never references it.
                  .Parameters.Add(sDB & "COD_TRANSFERENCIA", DbType.Int32)
               Else
                  ' Every column is overwritten from the object, not only the changed ones, so a
                  ' field left empty on the object sets that column to NULL in the row.
                  .CommandText = "UPDATE TRANSFERENCIA SET " & _
                                    "DAT_ULTIMATRANSF = " & sDB & "DAT_ULTIMATRANSF," & _
                                    "DAT_ULTIMOJOGO = " & sDB & "DAT_ULTIMOJOGO," & _
                                    "IND_ESTAGIO = " & sDB & "IND_ESTAGIO," & _
                                    "IND_PENA = " & sDB & "IND_PENA," & _
                                    "COD_ATLETA = " & sDB & "COD_ATLETA," & _
                                    "NOM_FILIADOATUAL = " & sDB & "NOM_FILIADOATUAL," & _
                                    "NOM_FILIADODESTINO = " & sDB & "NOM_FILIADODESTINO," & _
                                    "DAT_ESTAGIO = " & sDB & "DAT_ESTAGIO," & _
                                    "DAT_PENA = " & sDB & "DAT_PENA," & _
                                    "DAT_TRANSFERENCIA = " & sDB & "DAT_TRANSFERENCIA," & _
                                    "NOM_CTR_ACESSO = " & sDB & "NOM_CTR_ACESSO," & _
                                    "DAT_CTR_INCLUSAO = " & sDB & "DAT_CTR_INCLUSAO," & _
                                    "PERIODO_INSCRICAO = " & sDB & "PERIODO_INSCRICAO," & _
                                    "TIPO_TRANSF = " & sDB & "TIPO_TRANSF," & _
                                    "DSC_END = " & sDB & "DSC_END," & _
                                    "NOM_ATLETA = " & sDB & "NOM_ATLETA," & _
                                    "NACIONALIDADE_ATLETA = " & sDB & "NACIONALIDADE_ATLETA," & _
                                    "DAT_NASCIMENTO = " & sDB & "DAT_NASCIMENTO," & _
                                    "NOM_PAI = " & sDB & "NOM_PAI," & _
                                    "NOM_MAE = " & sDB & "NOM_MAE," & _
                                    "LOCAL_NASCIMENTO = " & sDB & "LOCAL_NASCIMENTO," & _
                                    "ESTADO_CIVIL = " & sDB & "ESTADO_CIVIL," & _
                                    "PASSAPORTE_ATLETA = " & sDB & "PASSAPORTE_ATLETA," & _
                                    "PAIS_ATLETA = " & sDB & "PAIS_ATLETA," & _
                                    "NOM_CLUBE_ANTIGO = " & sDB & "NOM_CLUBE_ANTIGO," & _
                                    "CIDADE_CLUBE_ANTIGO = " & sDB & "CIDADE_CLUBE_ANTIGO," & _
                                    "PAIS_CLUBE_ANTIGO = " & sDB & "PAIS_CLUBE_ANTIGO," & _
                                    "IMG_FOTO = " & sDB & "IMG_FOTO," & _
                                    "CIDADE_CLUBE = " & sDB & "CIDADE_CLUBE," & _
                                    "ESTADO_CLUBE = " & sDB & "ESTADO_CLUBE," & _
                                    "DAT_INICIO_INSCRICAO = " & sDB & "DAT_INICIO_INSCRICAO," & _
                                    "DAT_TERMINO_INSCRICAO = " & sDB & "DAT_TERMINO_INSCRICAO," & _
                                    "DAT_SAIDA = " & sDB & "DAT_SAIDA," & _
                                    "DAT_ENTRADA = " & sDB & "DAT_ENTRADA," & _
                                    "COD_FILIADOATUAL = " & sDB & "COD_FILIADOATUAL," & _
                                    "COD_FILIADODESTINO = " & sDB & "COD_FILIADODESTINO," & _
                                    "FEDERACAO_DESTINO = " & sDB & "FEDERACAO_DESTINO," & _
                                    "FEDERACAO_ATUAL = " & sDB & "FEDERACAO_ATUAL" & _
                                 " WHERE COD_TRANSFERENCIA  = " & sDB & "COD_TRANSFERENCIA"
                  ' The key is bound as Int32 from PKCODTRANSFERENCIA and is the only thing the
                  ' WHERE clause matches on; a key of 0 or one that is not in the table updates no
                  ' row.
                  .Parameters.Add(sDB & "COD_TRANSFERENCIA", DbType.Int32).Direction = ParameterDirection.Input
                  .Parameters(sDB & "COD_TRANSFERENCIA").Value = FieldClass.PKCODTRANSFERENCIA
               End If

               ' The same rule holds for every field below: a value equal to the empty string is
               ' sent as DBNull, so blank text is stored as NULL; anything else is passed as is
               ' and typed by the DbType given. For example, an empty CODATLETA writes NULL to
               ' COD_ATLETA, while "12" is bound as an Int32 parameter.
               .Parameters.Add(sDB & "DAT_ULTIMATRANSF", DbType.DateTime).Value = IIf(FieldClass.DATULTIMATRANSF = String.Empty, DBNull.Value, FieldClass.DATULTIMATRANSF)
               .Parameters.Add(sDB & "DAT_ULTIMOJOGO", DbType.DateTime).Value = IIf(FieldClass.DATULTIMOJOGO = String.Empty, DBNull.Value, FieldClass.DATULTIMOJOGO)
               ' The indicator columns are bound as Boolean, so their text has to be something the
               ' provider can convert, such as the True/False text that AtualizaCampos produces
               ' when reading them back.
               .Parameters.Add(sDB & "IND_ESTAGIO", DbType.Boolean).Value = IIf(FieldClass.INDESTAGIO = String.Empty, DBNull.Value, FieldClass.INDESTAGIO)
               .Parameters.Add(sDB & "IND_PENA", DbType.Boolean).Value = IIf(FieldClass.INDPENA = String.Empty, DBNull.Value, FieldClass.INDPENA)
               .Parameters.Add(sDB & "COD_ATLETA", DbType.Int32).Value = IIf(FieldClass.CODATLETA = String.Empty, DBNull.Value, FieldClass.CODATLETA)
               ' The size argument (80 here, 50 or 100 elsewhere) sets the parameter's declared
               ' length for string columns.
               .Parameters.Add(sDB & "NOM_FILIADOATUAL", DbType.String, 80).Value = IIf(FieldClass.NOMFILIADOATUAL = String.Empty, DBNull.Value, FieldClass.NOMFILIADOATUAL)
               .Parameters.Add(sDB & "NOM_FILIADODESTINO", DbType.String, 80).Value = IIf(FieldClass.NOMFILIADODESTINO = String.Empty, DBNull.Value, FieldClass.NOMFILIADODESTINO)
               .Parameters.Add(sDB & "DAT_ESTAGIO", DbType.DateTime).Value = IIf(FieldClass.DATESTAGIO = String.Empty, DBNull.Value, FieldClass.DATESTAGIO)
               .Parameters.Add(sDB & "DAT_PENA", DbType.DateTime).Value = IIf(FieldClass.DATPENA = String.Empty, DBNull.Value, FieldClass.DATPENA)
               .Parameters.Add(sDB & "DAT_TRANSFERENCIA", DbType.DateTime).Value = IIf(FieldClass.DATTRANSFERENCIA = String.Empty, DBNull.Value, FieldClass.DATTRANSFERENCIA)
               .Parameters.Add(sDB & "NOM_CTR_ACESSO", DbType.String, 80).Value = IIf(FieldClass.NOMCTRACESSO = String.Empty, DBNull.Value, FieldClass.NOMCTRACESSO)
               .Parameters.Add(sDB & "DAT_CTR_INCLUSAO", DbType.DateTime).Value = IIf(FieldClass.DATCTRINCLUSAO = String.Empty, DBNull.Value, FieldClass.DATCTRINCLUSAO)
               .Parameters.Add(sDB & "PERIODO_INSCRICAO", DbType.Int32).Value = IIf(FieldClass.PERIODOINSCRICAO = String.Empty, DBNull.Value, FieldClass.PERIODOINSCRICAO)
               .Parameters.Add(sDB & "TIPO_TRANSF", DbType.Int32).Value = IIf(FieldClass.TIPOTRANSF = String.Empty, DBNull.Value, FieldClass.TIPOTRANSF)
               .Parameters.Add(sDB & "DSC_END", DbType.String, 80).Value = IIf(FieldClass.DSCEND = String.Empty, DBNull.Value, FieldClass.DSCEND)
               .Parameters.Add(sDB & "NOM_ATLETA", DbType.String, 80).Value = IIf(FieldClass.NOMATLETA = String.Empty, DBNull.Value, FieldClass.NOMATLETA)
               .Parameters.Add(sDB & "NACIONALIDADE_ATLETA", DbType.String, 50).Value = IIf(FieldClass.NACIONALIDADEATLETA = String.Empty, DBNull.Value, FieldClass.NACIONALIDADEATLETA)
               ' Unlike the other date columns, birth date is bound as a string of size 80, and
               ' AtualizaCampos reads it back as plain text as well.
               .Parameters.Add(sDB & "DAT_NASCIMENTO", DbType.String, 80).Value = IIf(FieldClass.DATNASCIMENTO = String.Empty, DBNull.Value, FieldClass.DATNASCIMENTO)
               .Parameters.Add(sDB & "NOM_PAI", DbType.String, 80).Value = IIf(FieldClass.NOMPAI = String.Empty, DBNull.Value, FieldClass.NOMPAI)
               .Parameters.Add(sDB & "NOM_MAE", DbType.String, 80).Value = IIf(FieldClass.NOMMAE = String.Empty, DBNull.Value, FieldClass.NOMMAE)
               .Parameters.Add(sDB & "LOCAL_NASCIMENTO", DbType.String, 80).Value = IIf(FieldClass.LOCALNASCIMENTO = String.Empty, DBNull.Value, FieldClass.LOCALNASCIMENTO)
               .Parameters.Add(sDB & "ESTADO_CIVIL", DbType.String, 80).Value = IIf(FieldClass.ESTADOCIVIL = String.Empty, DBNull.Value, FieldClass.ESTADOCIVIL)
               .Parameters.Add(sDB & "PASSAPORTE_ATLETA", DbType.String, 80).Value = IIf(FieldClass.PASSAPORTEATLETA = String.Empty, DBNull.Value, FieldClass.PASSAPORTEATLETA)
               .Parameters.Add(sDB & "PAIS_ATLETA", DbType.String, 80).Value = IIf(FieldClass.PAISATLETA = String.Empty, DBNull.Value, FieldClass.PAISATLETA)
               .Parameters.Add(sDB & "NOM_CLUBE_ANTIGO", DbType.String, 80).Value = IIf(FieldClass.NOMCLUBEANTIGO = String.Empty, DBNull.Value, FieldClass.NOMCLUBEANTIGO)
               .Parameters.Add(sDB & "CIDADE_CLUBE_ANTIGO", DbType.String, 80).Value = IIf(FieldClass.CIDADECLUBEANTIGO = String.Empty, DBNull.Value, FieldClass.CIDADECLUBEANTIGO)
               .Parameters.Add(sDB & "PAIS_CLUBE_ANTIGO", DbType.String, 80).Value = IIf(FieldClass.PAISCLUBEANTIGO = String.Empty, DBNull.Value, FieldClass.PAISCLUBEANTIGO)
               .Parameters.Add(sDB & "IMG_FOTO", DbType.String, 100).Value = IIf(FieldClass.IMGFOTO = String.Empty, DBNull.Value, FieldClass.IMGFOTO)
               .Parameters.Add(sDB & "CIDADE_CLUBE", DbType.String, 80).Value = IIf(FieldClass.CIDADECLUBE = String.Empty, DBNull.Value, FieldClass.CIDADECLUBE)
               .Parameters.Add(sDB & "ESTADO_CLUBE", DbType.String, 80).Value = IIf(FieldClass.ESTADOCLUBE = String.Empty, DBNull.Value, FieldClass.ESTADOCLUBE)
               .Parameters.Add(sDB & "DAT_INICIO_INSCRICAO", DbType.DateTime).Value = IIf(FieldClass.DATINICIOINSCRICAO = String.Empty, DBNull.Value, FieldClass.DATINICIOINSCRICAO)
               .Parameters.Add(sDB & "DAT_TERMINO_INSCRICAO", DbType.DateTime).Value = IIf(FieldClass.DATTERMINOINSCRICAO = String.Empty, DBNull.Value, FieldClass.DATTERMINOINSCRICAO)
               .Parameters.Add(sDB & "DAT_SAIDA", DbType.DateTime).Value = IIf(FieldClass.DATSAIDA = String.Empty, DBNull.Value, FieldClass.DATSAIDA)
               .Parameters.Add(sDB & "DAT_ENTRADA", DbType.DateTime).Value = IIf(FieldClass.DATENTRADA = String.Empty, DBNull.Value, FieldClass.DATENTRADA)
               .Parameters.Add(sDB & "COD_FILIADOATUAL", DbType.Int32).Value = IIf(FieldClass.CODFILIADOATUAL = String.Empty, DBNull.Value, FieldClass.CODFILIADOATUAL)
               .Parameters.Add(sDB & "COD_FILIADODESTINO", DbType.Int32).Value = IIf(FieldClass.CODFILIADODESTINO = String.Empty, DBNull.Value, FieldClass.CODFILIADODESTINO)
               .Parameters.Add(sDB & "FEDERACAO_DESTINO", DbType.String, 80).Value = IIf(FieldClass.FEDERACAODESTINO = String.Empty, DBNull.Value, FieldClass.FEDERACAODESTINO)
               .Parameters.Add(sDB & "FEDERACAO_ATUAL", DbType.String, 80).Value = IIf(FieldClass.FEDERACAOATUAL = String.Empty, DBNull.Value, FieldClass.FEDERACAOATUAL)
            ' A delete needs only the key; none of the other fields are bound or checked.
            Case MConfig.enumDBStatus.Delete
               .CommandText = "DELETE FROM TRANSFERENCIA WHERE COD_TRANSFERENCIA = " & sDB & "COD_TRANSFERENCIA"
               .Parameters.Add(sDB & "COD_TRANSFERENCIA", DbType.Int32).Value = FieldClass.PKCODTRANSFERENCIA

            End Select
         End With
         ' The integer returned by ExecuteCommand is captured for every status, but it is used
         ' only for inserts, where it is taken as the new key.
         Dim iNovaChave As Integer = ADados.ExecuteCommand(cmd, CommandType.Text)
         ' Status is tested before it is reset on the next line; swapping these two lines would
         ' mean a new key is never stored.
         If FieldClass.Status = MConfig.enumDBStatus.Add Then FieldClass.PKCODTRANSFERENCIA = iNovaChave
         ' After a successful run the record counts as synchronized, so a repeated Submit leaves
         ' it alone.
         FieldClass.Status = MConfig.enumDBStatus.NoChange

      Next
   End Sub

   ''' <summary>
   ''' Turns each row of the table into field values and returns either a new list of objects or
   ''' Nothing, depending on which method called it.
   ''' </summary>
   Private Function AtualizaCampos(ByVal dtbAtualiza As DataTable) As List(Of csTransferenciaFields)
      ' The mode comes from the immediate caller's stack frame: if that method's first parameter
      ' is named sWhere (the string GetDetail), a list is built; any other caller, such as the
      ' integer GetDetail with its PKCODTRANSFERENCIA parameter, gets the rows copied into Me.
      ' Renaming either parameter changes which mode is used.
      Dim bLista As Boolean = (New System.Diagnostics.StackTrace(True)).GetFrame(1).GetMethod.GetParameters()(0).Name = "sWhere"
      ' Stays Nothing in the Me-filling mode, and that Nothing is what gets returned.
      Dim new_List As List(Of csTransferenciaFields) = Nothing
      If bLista Then new_List = New List(Of csTransferenciaFields)
      Dim new_class As csTransferenciaFields

    For Each dr As DataRow In dtbAtualiza.Rows
        If bLista Then
           new_class = New csTransferenciaFields
        Else
           ' In the Me mode each row overwrites this same object, so with two rows the second one
           ' wins, and with zero rows Me keeps its previous values because LimpaVar is never
           ' reached.
           new_class = Me
        End If
        With new_class
            ' LimpaVar is called on each target before its fields are assigned.
            .LimpaVar()
            ' Null handling differs by kind of column: key and numeric code columns become 0, date
            ' columns become Nothing, and text columns become the empty string, because
            ' concatenating DBNull with "" yields "". Example: a NULL COD_ATLETA loads as 0 and a
            ' NULL NOM_PAI loads as "".
            .PKCODTRANSFERENCIA = IIf(dr("COD_TRANSFERENCIA") Is DBNull.Value, 0, dr("COD_TRANSFERENCIA"))
            .DATULTIMATRANSF = IIf(dr("DAT_ULTIMATRANSF") Is DBNull.Value, Nothing, dr("DAT_ULTIMATRANSF"))
            .DATULTIMOJOGO = IIf(dr("DAT_ULTIMOJOGO") Is DBNull.Value, Nothing, dr("DAT_ULTIMOJOGO"))
            ' Indicator columns are turned into text by the concatenation, so a stored boolean
            ' reads back as its string form, and NULL reads back as "".
            .INDESTAGIO = dr("IND_ESTAGIO") & ""
            .INDPENA = dr("IND_PENA") & ""
            .CODATLETA = IIf(dr("COD_ATLETA") Is DBNull.Value, 0, dr("COD_ATLETA"))
            .NOMFILIADOATUAL = dr("NOM_FILIADOATUAL") & ""
            .NOMFILIADODESTINO = dr("NOM_FILIADODESTINO") & ""
            .DATESTAGIO = IIf(dr("DAT_ESTAGIO") Is DBNull.Value, Nothing, dr("DAT_ESTAGIO"))
            .DATPENA = IIf(dr("DAT_PENA") Is DBNull.Value, Nothing, dr("DAT_PENA"))
            .DATTRANSFERENCIA = IIf(dr("DAT_TRANSFERENCIA") Is DBNull.Value, Nothing, dr("DAT_TRANSFERENCIA"))
            .NOMCTRACESSO = dr("NOM_CTR_ACESSO") & ""
            .DATCTRINCLUSAO = IIf(dr("DAT_CTR_INCLUSAO") Is DBNull.Value, Nothing, dr("DAT_CTR_INCLUSAO"))
            .PERIODOINSCRICAO = IIf(dr("PERIODO_INSCRICAO") Is DBNull.Value, 0, dr("PERIODO_INSCRICAO"))
            .TIPOTRANSF = IIf(dr("TIPO_TRANSF") Is DBNull.Value, 0, dr("TIPO_TRANSF"))
            .DSCEND = dr("DSC_END") & ""
            .NOMATLETA = dr("NOM_ATLETA") & ""
            .NACIONALIDADEATLETA = dr("NACIONALIDADE_ATLETA") & ""
            ' Birth date goes through the text path, so a NULL value becomes "" rather than
            ' Nothing, matching the way Submit binds it as a string.
            .DATNASCIMENTO = dr("DAT_NASCIMENTO") & ""
            .NOMPAI = dr("NOM_PAI") & ""
            .NOMMAE = dr("NOM_MAE") & ""
            .LOCALNASCIMENTO = dr("LOCAL_NASCIMENTO") & ""
            .ESTADOCIVIL = dr("ESTADO_CIVIL") & ""
            .PASSAPORTEATLETA = dr("PASSAPORTE_ATLETA") & ""
            .PAISATLETA = dr("PAIS_ATLETA") & ""
            .NOMCLUBEANTIGO = dr("NOM_CLUBE_ANTIGO") & ""
            .CIDADECLUBEANTIGO = dr("CIDADE_CLUBE_ANTIGO") & ""
            .PAISCLUBEANTIGO = dr("PAIS_CLUBE_ANTIGO") & ""
            .IMGFOTO = dr("IMG_FOTO") & ""
            .CIDADECLUBE = dr("CIDADE_CLUBE") & ""
            .ESTADOCLUBE = dr("ESTADO_CLUBE") & ""
            .DATINICIOINSCRICAO = IIf(dr("DAT_INICIO_INSCRICAO") Is DBNull.Value, Nothing, dr("DAT_INICIO_INSCRICAO"))
            .DATTERMINOINSCRICAO = IIf(dr("DAT_TERMINO_INSCRICAO") Is DBNull.Value, Nothing, dr("DAT_TERMINO_INSCRICAO"))
            .DATSAIDA = IIf(dr("DAT_SAIDA") Is DBNull.Value, Nothing, dr("DAT_SAIDA"))
            .DATENTRADA = IIf(dr("DAT_ENTRADA") Is DBNull.Value, Nothing, dr("DAT_ENTRADA"))
            .CODFILIADOATUAL = IIf(dr("COD_FILIADOATUAL") Is DBNull.Value, 0, dr("COD_FILIADOATUAL"))
            .CODFILIADODESTINO = IIf(dr("COD_FILIADODESTINO") Is DBNull.Value, 0, dr("COD_FILIADODESTINO"))
            .FEDERACAODESTINO = dr("FEDERACAO_DESTINO") & ""
            .FEDERACAOATUAL = dr("FEDERACAO_ATUAL") & ""
            ' Marking the object NoChange at the end, after all the assignments, means a freshly
            ' loaded object is not written back unless a caller changes its Status.
            .Status = MConfig.enumDBStatus.NoChange
        End With
        ' Only list mode collects the objects; in the Me mode the object is already this instance.
        If bLista Then new_List.Add(new_class)
    Next

      Return new_List
   End Function

   ''' <summary>
   ''' Loads the row with this key into the current object by way of AtualizaCampos' Me mode, whose
   ''' return value is discarded here. If no row matches, the object's fields stay as they were.
   ''' </summary>
   Public Sub GetDetail(ByVal PKCODTRANSFERENCIA As Integer)
      ' The integer is concatenated into the SQL, so a key of 42 produces "select * from
      ' transferencia where cod_transferencia = 42".
      Dim sSQL As String = "select * from transferencia where cod_transferencia = " & PKCODTRANSFERENCIA

      ' The empty table created here is replaced at once by the table ConsultarSQL returns.
      Dim dtbDados As New DataTable
      dtbDados = ADados.ConsultarSQL(sSQL)
      AtualizaCampos(dtbDados)
   End Sub

   ''' <summary>
   ''' NoInlining keeps this method in its own stack frame, so the frame AtualizaCampos inspects
   ''' really is this overload, and its sWhere parameter name switches on list mode.
   ''' </summary>
   <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
   Public Function GetDetail(ByVal sWhere As String) As List(Of csTransferenciaFields)
      Dim sSQL As String = "select * from transferencia "

    ' The condition is appended to the SQL text as given, without a leading WHERE. A blank or
    ' whitespace-only argument selects every row; for example, "cod_atleta = 5" produces "select *
    ' from transferencia  where cod_atleta = 5".
    If Trim(sWhere) <> String.Empty Then sSQL += " where " & sWhere

      Dim dtbDados As New DataTable
      Dim lsReturn As List(Of csTransferenciaFields)

      dtbDados = ADados.ConsultarSQL(sSQL)
      lsReturn = AtualizaCampos(dtbDados)

      ' Callers always get a list, empty when no rows matched, never Nothing.
      If IsNothing(lsReturn) Then
         Return New List(Of csTransferenciaFields)
      Else
        Return lsReturn
      End If
    End Function

End Class
