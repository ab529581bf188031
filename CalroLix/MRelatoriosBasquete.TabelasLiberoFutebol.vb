' Builds empty DataTable schemas for report data: each private function creates a new table, adds
' a fixed list of named, typed columns and returns it without any rows. The functions share no
' state and never call one another, so they can be called in any order, and each call yields an
' independent table. Callers fill the rows themselves and must use the exact column names spelled
' here, since a misspelled name on a DataRow fails at run time rather than at compile time.
Imports CalroLix.ModRelatorios

Partial Public Module MRelatoriosBasquete

#Region "Nova Sumula LiberoV"

  ''' <summary>
  ''' Returns a fresh four-column table per call; the integer "iIndex" column lets rows be sorted
  ''' numerically, while the other values are kept as preformatted text.
  ''' </summary>
  Private Function createTableSequenciaLibero() As DataTable
    Dim oTable As New DataTable

    With oTable
      .Columns.Add("iIndex", Type.GetType("System.Int32"))    
      .Columns.Add("numLibero", Type.GetType("System.String"))    
      .Columns.Add("numTroca", Type.GetType("System.String"))
      ' The score text is a free string, so any formatting of the score is done by whoever fills
      ' the row.
      .Columns.Add("dscPlacar", Type.GetType("System.String"))    

    End With

    Return oTable
  End Function

  ''' <summary>
  ''' Groups two parallel sets of number, set and score columns with suffixes A and B in one row,
  ''' followed by shared observation, name and signature columns.
  ''' </summary>
  Private Function createTableObservacoesLibero() As DataTable
    Dim oTable As New DataTable

    With oTable
      .Columns.Add("dscNumA", Type.GetType("System.String"))
      .Columns.Add("numSetA", Type.GetType("System.String"))
      .Columns.Add("dscPlacarA", Type.GetType("System.String"))

      .Columns.Add("dscNumB", Type.GetType("System.String"))
      .Columns.Add("numSetB", Type.GetType("System.String"))
      .Columns.Add("dscPlacarB", Type.GetType("System.String"))

      .Columns.Add("dscObs", Type.GetType("System.String"))

      .Columns.Add("nomApontador", Type.GetType("System.String"))
      ' Type.GetType("System.Byte[]") resolves to a byte array type, so this column stores raw
      ' binary content rather than text.
      .Columns.Add("bAssinatura", Type.GetType("System.Byte[]"))
    End With

    Return oTable
  End Function

#End Region


  ''' <summary>
  ''' Holds five string columns for the final result, two scores, extra time and penalties; nothing
  ''' here checks or computes them.
  ''' </summary>
  Private Function createTablePontuacaoFutebol() As DataTable
    Dim oTable As New DataTable

    With oTable
      .Columns.Add("dscResultadoFinal", Type.GetType("System.String"))
      .Columns.Add("dscPlacar1", Type.GetType("System.String"))
      .Columns.Add("dscPlacar2", Type.GetType("System.String"))
      .Columns.Add("dscPlacarProrrogacao", Type.GetType("System.String"))
      .Columns.Add("dscPlacarPenaltis", Type.GetType("System.String"))
    End With

    Return oTable
  End Function

  ''' <summary>
  ''' Adding through oTable.Columns directly is equivalent to oTable.Columns.Add used in the
  ''' functions above.
  ''' </summary>
  Private Function createTableArbitragemFutebol() As DataTable
    Dim oTable As New DataTable

    With oTable.Columns   

      .Add("nomQuintoArbitro", Type.GetType("System.String"))
      .Add("nomQuartoArbitro", Type.GetType("System.String"))
      .Add("nomArbitro", Type.GetType("System.String"))
      .Add("nomArbitroAssistente1", Type.GetType("System.String"))
      .Add("nomArbitroAssistente2", Type.GetType("System.String"))
      .Add("nomArbitroAssistAdic1", Type.GetType("System.String"))
      .Add("nomArbitroAssistAdic2", Type.GetType("System.String"))
      .Add("nomDelegadoEspecial", Type.GetType("System.String"))

      ' Each named official above has a matching byte-array signature column here, eight names and
      ' eight signatures, although the order of the first two differs between the groups.
      .Add("assinaturaQuartoArbitro", Type.GetType("System.Byte[]"))
      .Add("assinaturaQuintoArbitro", Type.GetType("System.Byte[]"))
      .Add("assinaturaArbitro", Type.GetType("System.Byte[]"))
      .Add("assinaturaArbitroAssistente1", Type.GetType("System.Byte[]"))
      .Add("assinaturaArbitroAssistente2", Type.GetType("System.Byte[]"))
      .Add("assinaturaArbitroAssistAdic1", Type.GetType("System.Byte[]"))
      .Add("assinaturaArbitroAssistAdic2", Type.GetType("System.Byte[]"))
      .Add("assinaturaDelegadoEspecial", Type.GetType("System.Byte[]"))
    End With

    Return oTable
  End Function

  ''' <summary>
  ''' Shirt and registration numbers are strings, so leading zeros or non-numeric entries are kept
  ''' exactly as given.
  ''' </summary>
  Private Function createTableAtletasFutebol() As DataTable
    Dim oTable As New DataTable

    With oTable.Columns
      .Add("Index", Type.GetType("System.Int32"))
      .Add("NmJogador", Type.GetType("System.String"))
      .Add("NmApelido", Type.GetType("System.String"))
      .Add("NrCamisa", Type.GetType("System.String"))
      .Add("NrRegistro", Type.GetType("System.String"))
      .Add("nomTime", Type.GetType("System.String"))
    End With

    Return oTable
  End Function

  ''' <summary>
  ''' Every timing column is a string, and each measure appears twice with suffixes 1 and 2, so a
  ''' single row carries both values side by side.
  ''' </summary>
  Private Function createTableCronologia() As DataTable

    Dim oTable As New DataTable

    With oTable.Columns
      .Add("EntradaMandante1", Type.GetType("System.String"))
      .Add("EntradaMandante2", Type.GetType("System.String"))

      .Add("EntradaVisitante1", Type.GetType("System.String"))
      .Add("EntradaVisitante2", Type.GetType("System.String"))

      .Add("Inicio1", Type.GetType("System.String"))
      .Add("Inicio2", Type.GetType("System.String"))

      .Add("Termino1", Type.GetType("System.String"))
      .Add("Termino2", Type.GetType("System.String"))

      .Add("Acrescimo1", Type.GetType("System.String"))
      .Add("Acrescimo2", Type.GetType("System.String"))

      .Add("Atraso1", Type.GetType("System.String"))
      .Add("Atraso2", Type.GetType("System.String"))

      .Add("AtrasoMandante1", Type.GetType("System.String"))
      .Add("AtrasoMandante2", Type.GetType("System.String"))

      .Add("AtrasoVisitante1", Type.GetType("System.String"))
      .Add("AtrasoVisitante2", Type.GetType("System.String"))

      ' These count columns are also text, so any arithmetic on them must convert the values
      ' first.
      .Add("QtdTempoMandante1", Type.GetType("System.String"))
      .Add("QtdTempoVisitante1", Type.GetType("System.String"))

      .Add("QtdTempoMandante2", Type.GetType("System.String"))
      .Add("QtdTempoVisitante2", Type.GetType("System.String"))

    End With

    Return oTable
  End Function

  ''' <summary>
  ''' Sixteen string columns: the staff roles are repeated once with the Mandante suffix and once
  ''' with the Visitante suffix, plus the two team names.
  ''' </summary>
  Private Function createTableComissaoFutebol() As DataTable
    Dim oTable As New DataTable

    With oTable.Columns
      .Add("tecnicoMandante", Type.GetType("System.String"))
      .Add("auxtecnicoMandante", Type.GetType("System.String"))
      .Add("medicoMandante", Type.GetType("System.String"))
      .Add("prepfisicoMandante", Type.GetType("System.String"))
      .Add("massagistaMandante", Type.GetType("System.String"))
      .Add("tecnicoVisitante", Type.GetType("System.String"))
      .Add("auxtecnicoVisitante", Type.GetType("System.String"))
      .Add("medicoVisitante", Type.GetType("System.String"))
      .Add("prepfisicoVisitante", Type.GetType("System.String"))
      .Add("massagistaVisitante", Type.GetType("System.String"))
      .Add("nomTimeMandante", Type.GetType("System.String"))
      .Add("nomTimeVisitante", Type.GetType("System.String"))
      .Add("prepGoleiroMandante", Type.GetType("System.String"))
      .Add("prepGoleiroVisitante", Type.GetType("System.String"))
      .Add("fisioterapeutaMandante", Type.GetType("System.String"))
      .Add("fisioterapeutaVisitante", Type.GetType("System.String"))
    End With

    Return oTable
  End Function

  ''' <summary>
  ''' Unlike the cards table, "Camisa" here is Int32, so a value assigned to it that cannot be
  ''' converted to an integer is rejected by the DataTable.
  ''' </summary>
  Private Function createTableGolsFutebol() As DataTable
    Dim oTable As New DataTable

    With oTable.Columns
      .Add("Index", Type.GetType("System.Int32"))
      .Add("Tempo", Type.GetType("System.String"))
      .Add("Etapa", Type.GetType("System.String"))
      .Add("Camisa", Type.GetType("System.Int32"))
      .Add("Tipo", Type.GetType("System.String"))
      .Add("Atleta", Type.GetType("System.String"))
      .Add("Time", Type.GetType("System.String"))
    End With

    Return oTable
  End Function

  ''' <summary>
  ''' The Boolean "IndComissao" column lets a single table hold both entries flagged true and
  ''' entries flagged false, which the caller can tell apart.
  ''' </summary>
  Private Function createTableCartoes() As DataTable
    Dim oTable As New DataTable

    With oTable.Columns
      .Add("IndComissao", Type.GetType("System.Boolean"))
      .Add("Index", Type.GetType("System.Int32"))
      .Add("Tempo", Type.GetType("System.String"))
      .Add("Etapa", Type.GetType("System.String"))
      ' "Camisa" is a string in this table, so it accepts values the goals table would refuse.
      .Add("Camisa", Type.GetType("System.String"))
      .Add("Atleta", Type.GetType("System.String"))
      .Add("Time", Type.GetType("System.String"))
    End With

    Return oTable
  End Function

  ''' <summary>
  ''' Only two free-text columns are created, giving one row of notes per table.
  ''' </summary>
  Private Function createTableObservacoesFutebol()
    Dim oTable As New DataTable

    With oTable.Columns
      .Add("acrescimos", Type.GetType("System.String"))
      .Add("relassistente", Type.GetType("System.String"))
    End With

    Return oTable
  End Function

  ''' <summary>
  ''' "Entrou" and "Saiu" are plain strings, so each row pairs the incoming and outgoing entries as
  ''' text with no link to the athletes table.
  ''' </summary>
  Private Function createTableSubsFutebol()
    Dim oTable As New DataTable

    With oTable.Columns
      .Add("Index", Type.GetType("System.Int32"))
      .Add("Tempo", Type.GetType("System.String"))
      .Add("Etapa", Type.GetType("System.String"))
      .Add("Time", Type.GetType("System.String"))
      .Add("Entrou", Type.GetType("System.String"))
      .Add("Saiu", Type.GetType("System.String"))
    End With

    Return oTable
  End Function

  ''' <summary>
  ''' Holds a code with a function name and a staff name, giving one row per entry instead of the
  ''' fixed columns used by createTableComissaoFutebol.
  ''' </summary>
  Private Function createTableComissao() As DataTable
    Dim oTable As New DataTable

    With oTable.Columns
      .Add("COD", Type.GetType("System.Int32"))
      .Add("NOM_FUNCAO", Type.GetType("System.String"))
      .Add("NOM_COMISSAO", Type.GetType("System.String"))
    End With

    Return oTable
  End Function


End Module
