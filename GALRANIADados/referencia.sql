-- Reference rows the screens of CalroLix need. Runs after schema.sql (SQLite, UTF-8, NFC).
-- "file:line" = where CalroLix reads the row. Booleans are 0/1; unset columns stay NULL.
--
-- FUNDAMENTO codes are global ids, but several lookups go by sigla, name or point value without
-- a modality filter (frmInputHdb.LoadAcoes.vb:109-260 "SGL_FUNDAMENTO like 'A1%'/'A2%'", frmInputHdb.DesqualificacaoCronometro.vb:49
-- 'D%', frmPontoConvertido.vb:149 sigla "A1", frmInputBasquete.RegistrarCesta.vb:80 by points,
-- frmInputBasquete.SalvaFalta.vb:39 by first letter). Basketball and handball both use A1, A2 and D*, so a
-- game database (Jogo_<cod>.db) must hold only the FUNDAMENTO rows of its own modality; a FUTEBOL 7
-- game also needs the FUTEBOL rows (code 85: frmDefineTempo.vb:756).

-- MODALIDADE_ESPORTIVA: codes as ucSumula.vb:15-25 (ModalidadeDeEsporte) and the numeric checks of
-- __Parametros.CodModalidade (MRelatoriosBasquete.AtletasEquipe.vb:60/76, MRelatoriosBasquete.LanceALance.vb:43,
-- frmExportarDados.vb:44/101); names as frmListarJogos.IniciarJogo.vb:152-265 compares them.
-- QTD_MAX_JOGADORES: frmPreSumula.ConvocarJogador.vb:94, frmInsereAtleta.vb:168; QTD_MAX_TITULARES:
-- frmListarJogos.VerificaTimePreSumula.vb:108, frmPreSumula.SalvarRelacionar.vb:140; QTD_MAX_OFICIAIS (officials whose function has
-- IND_ARBITRO = 1): frmDefinirFuncao.vb:146, frmListarJogos.IniciarJogo.vb:48; QTD_MIN_OFICIAIS:
-- frmListarJogos.IniciarJogo.vb:47-54; QTD_MAX_PROFISSIONAIS: frmDefinirFuncao.vb:185.
INSERT INTO MODALIDADE_ESPORTIVA (COD_MODALIDADE_ESPORTIVA, NOM_MODALIDADE_ESPORTIVA, QTD_MAX_JOGADORES, QTD_MAX_TITULARES, QTD_MAX_OFICIAIS, QTD_MIN_OFICIAIS, QTD_MAX_PROFISSIONAIS) VALUES
 (1, 'BASQUETEBOL', 12, 5, 3, 2, 7),
 (2, 'HANDEBOL', 16, 7, 2, 2, 4),
 (3, 'FUTSAL', 14, 5, 3, 2, 5),
 (4, 'VOLEIBOL', 14, 6, 2, 2, 5),
 (5, 'FUTEBOL', 23, 11, 7, 3, 7),
 (7, 'FUTEBOL 7', 14, 7, 3, 1, 4);

-- FUNDAMENTO, BASQUETEBOL (1).
-- 1-3: RegistrarCesta picks the row whose QTD_PONTO is 1/2/3 (frmInputBasquete.RegistrarCesta.vb:80, CODACAO is
--   read as QTD_PONTO); A1 is the converted free throw (frmPontoConvertido.vb:149) and the free
--   throw of MRelatoriosBasquete.GolsFutsal.vb:35 (IND_PONTO, QTD_PONTO 1, not IND_FALTA).
-- 4-8: player fouls, found by the first letter of the sigla (salvaFalta, frmInputBasquete.SalvaFalta.vb:39;
--   letters from frmInputBasquete.LancesLivres.vb:74-393, frmFaltaBancoBasquete.vb:160-205); they must come
--   before 9-17 so "D" finds 7. F is also read by sigla 'F' and modality (FrmFaltaFBasquete.vb:255)
--   and left out of team fouls (frmInputBasquete.CarregarJogo.vb:129). Deletion rules by D*/F*/T*/U* and
--   IND_FALTA: frmInputBasquete.DeletarAcao.vb:106-151.
-- 9-17: coach (C), bench (B) and bench disqualifying (D) fouls, found by a sigla that contains the
--   button's code (salvaFaltaTecnico, frmInputBasquete.SalvaFaltaTecnico.vb:45; codes C1..DC from
--   frmInputBasquete.LancesLivres.vb:81-399 and frmInputBasquete.LinhasGridResumo.vb:169); coach rules by C*/B*/D*:
--   frmInputBasquete.DeletarAcao.vb:209-229; D* also frmFaltaDesqualificante.vb:114.
-- 18: team anti-game foul, found by the exact name "AJ" (salvaFaltaTime("AJ"),
--   frmInputBasquete.Cronometro.vb:330 -> frmInputBasquete.FaltaTimeGrid.vb:33).
INSERT INTO FUNDAMENTO (COD_FUNDAMENTO, NOM_FUNDAMENTO, SGL_FUNDAMENTO, IND_FALTA, IND_PONTO, QTD_PONTO, COD_MODALIDADE_ESPORTIVA) VALUES
 (1, 'ARREMESSO 1 PONTO', 'A1', 0, 1, 1, 1),
 (2, 'ARREMESSO 2 PONTOS', 'A2', 0, 1, 2, 1),
 (3, 'ARREMESSO 3 PONTOS', 'A3', 0, 1, 3, 1),
 (4, 'FALTA PESSOAL', 'P', 1, 0, 0, 1),
 (5, 'FALTA TÉCNICA', 'T', 1, 0, 0, 1),
 (6, 'FALTA ANTIDESPORTIVA', 'U', 1, 0, 0, 1),
 (7, 'FALTA DESQUALIFICANTE', 'D', 1, 0, 0, 1),
 (8, 'FALTA DE BRIGA', 'F', 1, 0, 0, 1),
 (9, 'FALTA TÉCNICA DO TÉCNICO - 1 LANCE LIVRE', 'C1', 1, 0, 0, 1),
 (10, 'FALTA TÉCNICA DO TÉCNICO - 2 LANCES LIVRES', 'C2', 1, 0, 0, 1),
 (11, 'FALTA TÉCNICA DO TÉCNICO - COMPENSADA', 'CC', 1, 0, 0, 1),
 (12, 'FALTA TÉCNICA DO BANCO - 1 LANCE LIVRE', 'B1', 1, 0, 0, 1),
 (13, 'FALTA TÉCNICA DO BANCO - 2 LANCES LIVRES', 'B2', 1, 0, 0, 1),
 (14, 'FALTA TÉCNICA DO BANCO - COMPENSADA', 'BC', 1, 0, 0, 1),
 (15, 'FALTA DESQUALIFICANTE DO BANCO - 1 LANCE LIVRE', 'D1', 1, 0, 0, 1),
 (16, 'FALTA DESQUALIFICANTE DO BANCO - 2 LANCES LIVRES', 'D2', 1, 0, 0, 1),
 (17, 'FALTA DESQUALIFICANTE DO BANCO - COMPENSADA', 'DC', 1, 0, 0, 1),
 (18, 'AJ', 'AJ', 0, 0, 0, 1);

-- FUNDAMENTO, HANDEBOL (2).
-- 34 goal 'P1%' (frmInputHdb.LoadAcoes.vb:109), 35/36 seven-metre throw scored/missed '7C%'/'7E%'
-- (frmInputHdb.LoadAcoes.vb:135/155); 34/35 lower the score on deletion (frmInputHdb.DeletarAcaoMouse.vb:41) and count as
-- goals (MRelatoriosBasquete.AtletasEquipe.vb:71). 37 warning 'A1%' (frmInputHdb.LoadAcoes.vb:177), 38 two-minute
-- suspension 'A2%' (frmInputHdb.LoadAcoes.vb:240/260), 39 disqualification 'D%' (frmInputHdb.DesqualificacaoCronometro.vb:49/66);
-- 37-39 by code in frmFaltasHandebol.vb:27/83-90, frmInputHdb.DeletarAcaoMouse.vb:59/171, frmInputHdb.Shown.vb:26/48
-- (with IND_FALTA), MRelatoriosBasquete.EquipeComissao.vb:182-186, MRelatoriosBasquete.AtletasEquipe.vb:65-69.
-- 86/87: start/end of a period by exact name, modality, IND_PONTO = 0 and IND_FALTA = 0
-- (frmInputHdb.PeriodoDisputa.vb:124-127/141-143). Shoot-out (frmSeteMetros.RemontaDisputa.vb:154-190 sums QTD_PONTO):
-- scored 35, missed 36.
INSERT INTO FUNDAMENTO (COD_FUNDAMENTO, NOM_FUNDAMENTO, SGL_FUNDAMENTO, IND_FALTA, IND_PONTO, QTD_PONTO, COD_MODALIDADE_ESPORTIVA) VALUES
 (34, 'GOL', 'P1', 0, 1, 1, 2),
 (35, '7 METROS CONVERTIDO', '7C', 0, 1, 1, 2),
 (36, '7 METROS PERDIDO', '7E', 0, 0, 0, 2),
 (37, 'ADVERTÊNCIA', 'A1', 1, 0, 0, 2),
 (38, 'EXCLUSÃO 2 MINUTOS', 'A2', 1, 0, 0, 2),
 (39, 'DESQUALIFICAÇÃO', 'D', 1, 0, 0, 2),
 (86, 'INICIO ETAPA', 'IE', 0, 0, 0, 2),
 (87, 'FIM ETAPA', 'FE', 0, 0, 0, 2);

-- FUNDAMENTO, FUTSAL (3).
-- 41 yellow, 42 red, 43 indirect free kick foul, 44 advantage foul, 45 direct free kick foul:
-- frmFaltasFutsal.vb:54/120-126, MRelatoriosBasquete.AtletasEquipe.vb:81-83 (41, 42), MRelatoriosBasquete.EquipeComissao.vb:191.
-- 46 goal and 53 own goal for the unwritten btnGol/btnGolContra (frmInputFutsal.designer.vb:532/648);
-- 53 is the code whose points go to the other team in the play-by-play report
-- (MRelatoriosBasquete.LanceALance.vb:223/240). 47: missed penalty of the shoot-out (frmSeteMetros: scored 46,
-- missed 47). 88/89: period start/end by name for a clock modelled on frmInputHdb.PeriodoDisputa.vb:124-143.
INSERT INTO FUNDAMENTO (COD_FUNDAMENTO, NOM_FUNDAMENTO, SGL_FUNDAMENTO, IND_FALTA, IND_PONTO, QTD_PONTO, COD_MODALIDADE_ESPORTIVA) VALUES
 (41, 'CARTÃO AMARELO', 'CA', 1, 0, 0, 3),
 (42, 'CARTÃO VERMELHO', 'CV', 1, 0, 0, 3),
 (43, 'FALTA TIRO LIVRE INDIRETO', 'FI', 1, 0, 0, 3),
 (44, 'FALTA COM VANTAGEM', 'FV', 1, 0, 0, 3),
 (45, 'FALTA TIRO LIVRE DIRETO', 'FD', 1, 0, 0, 3),
 (46, 'GOL', 'G', 0, 1, 1, 3),
 (47, 'PÊNALTI PERDIDO', 'PP', 0, 0, 0, 3),
 (53, 'GOL CONTRA', 'GC', 0, 1, 1, 3),
 (88, 'INICIO ETAPA', 'IE', 0, 0, 0, 3),
 (89, 'FIM ETAPA', 'FE', 0, 0, 0, 3);

-- FUNDAMENTO, VOLEIBOL (4). Codes from InserirAcao calls (frmInputVlb.FaltasVisitante.vb:62-265,
-- frmInputVlb.FaltasCasa.vb:39-156, frmInputVlb.BotoesPlacar.vb:56/94, frmInputVlb.InserirAcao.vb:489), ParadaTecnica
-- (frmInputVlb.ParadaTecnica.vb:89-149: 63) and frmInputVlb.CarregaAcao.vb:130. Names are compared exactly
-- (frmInputVlb.CarregaAtleta.vb:84-93, frmInputVlb.CarregaProfissional.vb:71-81, frmInputVlb.PunicaoCronometro.vb:63-81) and, without accents,
-- by the undo (frmInputVlb.DesfazerAcao.vb:49-415: ponto, penalidade, advertencia, retardo, exclusao,
-- desqualificacao, parada tecnica). Flags per InserirAcao (frmInputVlb.InserirAcao.vb:116-186): IND_FALTA
-- charges the selected person, IND_PONTO gives CODTIME the team passed in and adds QTD_PONTO to the
-- score. 49/50 need IND_PONTO (ModificaPorPunicao, frmInputVlb.PunicaoCronometro.vb:63); 54 must not have it, so
-- CODTIME stays the delayed team (frmInputVlb.InserirAcao.vb:129, counted at frmInputVlb.FaltasCasa.vb:123/151);
-- 63 has neither flag (listed on its own, frmInputVlb.CarregaAcao.vb:40/130). Set points sum QTD_PONTO per
-- CODTIME (frmInputVlb.VerificaVencedor.vb:49-50). Sanction letters A/P/E/D as createTableSancoes
-- (MRelatoriosBasquete.TabelasFutsalVolei.vb:571-574).
INSERT INTO FUNDAMENTO (COD_FUNDAMENTO, NOM_FUNDAMENTO, SGL_FUNDAMENTO, IND_FALTA, IND_PONTO, QTD_PONTO, COD_MODALIDADE_ESPORTIVA) VALUES
 (48, 'PONTO', 'PT', 0, 1, 1, 4),
 (49, 'DESQUALIFICAÇÃO', 'D', 1, 1, 0, 4),
 (50, 'EXCLUSÃO', 'E', 1, 1, 0, 4),
 (51, 'PENALIDADE', 'P', 1, 1, 1, 4),
 (52, 'ADVERTÊNCIA', 'A', 1, 0, 0, 4),
 (54, 'RETARDO', 'R', 1, 0, 0, 4),
 (63, 'PARADA TÉCNICA', 'TT', 0, 0, 0, 4),
 (75, 'SOLICITAÇÃO INDEVIDA', 'SI', 0, 1, 1, 4);

-- FUNDAMENTO, FUTEBOL (5). frmDefineTempo.vb: goals 68/70/71 (608, goal-type combo 987-999:
-- Normal 70, Falta 71, Pênalti 68), own goal 67 (654, point to the other team), red 66 (687),
-- yellow 65 (771), 85 = first yellow kept when a second yellow becomes red (756); IND_PONTO decides
-- goal vs other (605), IND_FALTA shows the reason panel (1051). Also frmInputFutebol.DeletarAcaoLoad.vb:27-134,
-- frmInputFutebol.CarregarJogo.vb:132-145 (own goal QTD_PONTO), frmInputFutebol.CarregaAcao.vb:110 (71 shows its name),
-- MRelatoriosBasquete.PontuacaoFutebol.vb:46-161, ucSumula.vb:340-342 (yellow {65, 85}, red {66}), yellow reasons
-- from MOTIVO_AMARELO. 69: missed penalty of the shoot-out (frmSeteMetros: scored 68, missed 69).
INSERT INTO FUNDAMENTO (COD_FUNDAMENTO, NOM_FUNDAMENTO, SGL_FUNDAMENTO, IND_FALTA, IND_PONTO, QTD_PONTO, COD_MODALIDADE_ESPORTIVA) VALUES
 (65, 'CARTÃO AMARELO', 'CA', 1, 0, 0, 5),
 (66, 'CARTÃO VERMELHO', 'CV', 1, 0, 0, 5),
 (67, 'GOL CONTRA', 'GC', 0, 1, 1, 5),
 (68, 'GOL DE PÊNALTI', 'GP', 0, 1, 1, 5),
 (69, 'PÊNALTI PERDIDO', 'PP', 0, 0, 0, 5),
 (70, 'GOL', 'G', 0, 1, 1, 5),
 (71, 'GOL DE FALTA', 'GF', 0, 1, 1, 5),
 (85, '1º CARTÃO AMARELO', 'CA1', 1, 0, 0, 5);

-- FUNDAMENTO, FUTEBOL 7 (7). frmDefineTempo.vb (shared with football): goals 82 and 80 (608,
-- combo 1001-1007: Normal 82, Shoot Out 80), own goal 79 (654), red 78 (687), yellow 77 (771),
-- individual foul 83 and collective foul 84 (827, 1088-1102; both need IND_FALTA); callers
-- frmInputFutebol7.DeletarAcaoLoad.vb:346, frmInputFutebol7.Botoes.vb:44-352; also frmInputFutebol7.DeletarAcaoLoad.vb:39-192,
-- frmInputFutebol7.CarregarJogo.vb:90-107, ucSumula.vb:367-369 (yellow {77}, red {78}). 81: missed shot of the
-- shoot-out (frmSeteMetros: scored 80, missed 81).
INSERT INTO FUNDAMENTO (COD_FUNDAMENTO, NOM_FUNDAMENTO, SGL_FUNDAMENTO, IND_FALTA, IND_PONTO, QTD_PONTO, COD_MODALIDADE_ESPORTIVA) VALUES
 (77, 'CARTÃO AMARELO', 'CA', 1, 0, 0, 7),
 (78, 'CARTÃO VERMELHO', 'CV', 1, 0, 0, 7),
 (79, 'GOL CONTRA', 'GC', 0, 1, 1, 7),
 (80, 'GOL DE SHOOT OUT', 'GS', 0, 1, 1, 7),
 (81, 'SHOOT OUT PERDIDO', 'SP', 0, 0, 0, 7),
 (82, 'GOL', 'G', 0, 1, 1, 7),
 (83, 'FALTA INDIVIDUAL', 'FI', 1, 0, 0, 7),
 (84, 'FALTA COLETIVA', 'FC', 1, 0, 0, 7);

-- FUNCAO_OFICIAL: listed per modality by frmDefinirFuncao.vb:56; IND_ARBITRO limits the count
-- (frmDefinirFuncao.vb:136-146) and marks the referees who sign in (frmValidarPreSumula.vb:193-204,
-- frmValidarPreSumulaVolei.vb:243/309); NUM_PRIORIDADE_OFICIAL 1 is the referee whose login is
-- asked for (frmAcertaRodizio.vb:65/93, frmFimJogo.vb:107, frmFinalizar.vb:106,
-- frmRelatorioAssistente.vb:87, frmSubstituicaoExcep.vb:120/176). Priorities order the report slots:
-- volleyball 1..8 = Arbitro1, Arbitro2, Apontador, ApontadorAssist, JuizLinha1-4
-- (MRelatoriosBasquete.ObservacoesAtletasVolei.vb:62-86); basketball/handball/futsal 1..7 = ArbitroPrincipal, Arbitro1,
-- Arbitro2, Apontador, Cronometrista, Operador24, Representante (createTableCabecalhoJogo,
-- MRelatoriosBasquete.vb:179-185); football in the order of createTableArbitragemFutebol
-- (MRelatoriosBasquete.TabelasLiberoFutebol.vb:75-82).
INSERT INTO FUNCAO_OFICIAL (COD_FUNCAO_OFICIAL, NOM_FUNCAO_OFICIAL, NUM_PRIORIDADE_OFICIAL, IND_ARBITRO, COD_MODALIDADE_ESPORTIVA) VALUES
 (1, 'ÁRBITRO PRINCIPAL', 1, 1, 1),
 (2, 'ÁRBITRO 1', 2, 1, 1),
 (3, 'ÁRBITRO 2', 3, 1, 1),
 (4, 'APONTADOR', 4, 0, 1),
 (5, 'CRONOMETRISTA', 5, 0, 1),
 (6, 'OPERADOR DE 24 SEGUNDOS', 6, 0, 1),
 (7, 'REPRESENTANTE', 7, 0, 1),
 (8, 'ÁRBITRO 1', 1, 1, 2),
 (9, 'ÁRBITRO 2', 2, 1, 2),
 (10, 'APONTADOR', 4, 0, 2),
 (11, 'CRONOMETRISTA', 5, 0, 2),
 (12, 'DELEGADO', 7, 0, 2),
 (13, 'ÁRBITRO PRINCIPAL', 1, 1, 3),
 (14, 'SEGUNDO ÁRBITRO', 2, 1, 3),
 (15, 'TERCEIRO ÁRBITRO', 3, 1, 3),
 (16, 'ANOTADOR', 4, 0, 3),
 (17, 'CRONOMETRISTA', 5, 0, 3),
 (18, 'REPRESENTANTE', 7, 0, 3),
 (19, '1º ÁRBITRO', 1, 1, 4),
 (20, '2º ÁRBITRO', 2, 1, 4),
 (21, 'APONTADOR', 3, 0, 4),
 (22, 'APONTADOR ASSISTENTE', 4, 0, 4),
 (23, 'JUIZ DE LINHA 1', 5, 0, 4),
 (24, 'JUIZ DE LINHA 2', 6, 0, 4),
 (25, 'JUIZ DE LINHA 3', 7, 0, 4),
 (26, 'JUIZ DE LINHA 4', 8, 0, 4),
 (27, 'ÁRBITRO', 1, 1, 5),
 (28, 'ÁRBITRO ASSISTENTE 1', 2, 1, 5),
 (29, 'ÁRBITRO ASSISTENTE 2', 3, 1, 5),
 (30, 'QUARTO ÁRBITRO', 4, 1, 5),
 (31, 'QUINTO ÁRBITRO', 5, 1, 5),
 (32, 'ÁRBITRO ASSISTENTE ADICIONAL 1', 6, 1, 5),
 (33, 'ÁRBITRO ASSISTENTE ADICIONAL 2', 7, 1, 5),
 (34, 'DELEGADO ESPECIAL', 8, 0, 5),
 (35, 'ÁRBITRO', 1, 1, 7),
 (36, 'ÁRBITRO ASSISTENTE 1', 2, 1, 7),
 (37, 'ÁRBITRO ASSISTENTE 2', 3, 1, 7),
 (38, 'ANOTADOR', 4, 0, 7);

-- FUNCAO_TECNICA: listed per modality by frmDefinirFuncao.vb:87; found by name: 'TÉCNICO' (or
-- 'TREINADOR'), 'ASSISTENTE TÉCNICO', 'ASSISTENTE TÉCNICO 2' (frmInputBasquete.CarregarTecnico.vb:37-41),
-- coaches who validate (frmValidarPreSumula.vb:156, frmValidarPreSumulaVolei.vb:202/268), the
-- volleyball staff report's TECNICO .. MEDICO (MRelatoriosBasquete.ComissaoTecnicaVolei.vb:44-51, frmInputVlb.CarregaAcao.vb:172).
INSERT INTO FUNCAO_TECNICA (COD_FUNCAO_TECNICA, NOM_FUNCAO_TECNICA, COD_MODALIDADE_ESPORTIVA, IND_EXIBE_SUMULA, IND_TECNICO) VALUES
 (1, 'TÉCNICO', 1, 1, 1),
 (2, 'ASSISTENTE TÉCNICO', 1, 1, 0),
 (3, 'ASSISTENTE TÉCNICO 2', 1, 1, 0),
 (4, 'PREPARADOR FÍSICO', 1, 1, 0),
 (5, 'MÉDICO', 1, 1, 0),
 (6, 'MASSAGISTA', 1, 1, 0),
 (7, 'TÉCNICO', 2, 1, 1),
 (8, 'ASSISTENTE TÉCNICO', 2, 1, 0),
 (9, 'PREPARADOR FÍSICO', 2, 1, 0),
 (10, 'MÉDICO', 2, 1, 0),
 (11, 'TÉCNICO', 3, 1, 1),
 (12, 'ASSISTENTE TÉCNICO', 3, 1, 0),
 (13, 'PREPARADOR FÍSICO', 3, 1, 0),
 (14, 'MÉDICO', 3, 1, 0),
 (15, 'MASSAGISTA', 3, 1, 0),
 (16, 'TÉCNICO', 4, 1, 1),
 (17, 'ASSISTENTE TÉCNICO', 4, 1, 0),
 (18, 'ASSISTENTE TÉCNICO 2', 4, 1, 0),
 (19, 'PREPARADOR FÍSICO', 4, 1, 0),
 (20, 'MÉDICO', 4, 1, 0),
 (21, 'MASSAGISTA', 4, 1, 0),
 (22, 'TÉCNICO', 5, 1, 1),
 (23, 'ASSISTENTE TÉCNICO', 5, 1, 0),
 (24, 'PREPARADOR FÍSICO', 5, 1, 0),
 (25, 'MÉDICO', 5, 1, 0),
 (26, 'MASSAGISTA', 5, 1, 0),
 (27, 'TÉCNICO', 7, 1, 1),
 (28, 'ASSISTENTE TÉCNICO', 7, 1, 0),
 (29, 'PREPARADOR FÍSICO', 7, 1, 0),
 (30, 'MASSAGISTA', 7, 1, 0);

-- MOTIVO_AMARELO: the reasons offered for a yellow card (football and football 7), loaded into
-- cmbMotivoAmarelo by frmDefineTempo.vb:877-886 and saved as ACAO_JOGO.DSC_MOTIVO (frmDefineTempo.vb:790).
INSERT INTO MOTIVO_AMARELO (COD_MOTIVO_AMARELO, DSC_MOTIVO_AMARELO) VALUES
 (1, 'Conduta antidesportiva'),
 (2, 'Desaprovar com palavras ou ações'),
 (3, 'Infringir as regras de forma persistente'),
 (4, 'Retardar o reinício do jogo'),
 (5, 'Não respeitar a distância regulamentar'),
 (6, 'Entrar ou voltar ao campo sem permissão do árbitro'),
 (7, 'Sair do campo deliberadamente sem permissão do árbitro');

-- HISTORICO_VERSAO: offline version check (frmPrincipalSistema.vb:47-72): the row with the highest
-- code gives the latest version; 2.0.3.0 (frmAcesso.vb:9) equal to it passes, IND_SUPORTE 1.
INSERT INTO HISTORICO_VERSAO (COD_HISTORICO_VERSAO, NUM_MAJOR, NUM_MINOR, NUM_BUILD, NUM_REVISION, DSC_VERSAO, IND_SUPORTE) VALUES
 (1, 2, 0, 3, 0, '2.0.3.0', 1);
