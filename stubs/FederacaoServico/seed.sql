-- Seed of the federation web service stand-in (stubs/FederacaoServico), run at every start after the shipped
-- schema.sql and referencia.sql. Made-up data. DSC_SENHA holds plain passwords here: at start the server
-- replaces each one by New GALRANIA.Security().EncryptString(password), the form the client sends to LogIN.
-- Dates are relative to the start (datetime('now', 'localtime', ...)), so the games are always downloadable.
--
-- Logins (lower case: frmAcesso lower-cases what is typed)      password       what for
--   arbitro          fed 1, official 1, referee of games 1-6     arbitro123     download and run a game (INTERNET, then JOGO)
--   filiado          fed 1, affiliate (club 1, Aurora)           filiado123     affiliate list (ListarJogosFiliado)
--   admin            fed 1, administrator (club 9, sede)         admin123       GERENCIAMENTO as ADMINISTRADOR (export/import)
--   bloqueado        fed 1, official 2, blocked                  bloqueado123   "Usuário bloqueado! Motivo: ..."
--   expirado         fed 1, official 3, password expired         expirado123    "Sua senha está expirada!" (AlteraSenha)
--   paulo.duarte     fed 1 (official 4) and fed 2 (official 11)  paulo123       one login in two federations (frmFederacaoAcesso)
--   cyrero           fed 10, official 10, referee of game 10     cyrero123      federation 10 through the CYRERO URL
--   tecnico.aurora   fed 1, head coach of Aurora (staff 11)      tecnico123     pre-súmula validation by the coach (team A)
--   tecnico.boavista fed 1, head coach of Boa Vista (staff 21)   tecnico123     pre-súmula validation by the coach (team B)
--
-- Games (one per sport; teams with athletes and staff; officials 1, 4, 5, 2, 3 on games 1-6, officials 10, 11 on game 10)
--   1 BASQUETEBOL  2 VOLEIBOL  3 HANDEBOL  4 FUTSAL  5 FUTEBOL  6 FUTEBOL 7    (federation 1)
--   10 BASQUETEBOL                                                           (federation 10, CYRERO)

INSERT INTO FEDERACAO (COD_FEDERACAO, NOM_RAZAO_SOCIAL, NOM_FANTASIA, NOM_PRESIDENTE, DSC_EMAIL_TECNICO, COD_CONFEDERACAO,
    COD_CPF_CNPJ, QTD_DIAS_DOWNLOAD_JOGO, NUM_ULTIMO_BID, IND_LIGA, DAT_CTR_INCLUSAO, NOM_CTR_ACESSO) VALUES
 (1, 'FEDERAÇÃO PAULISTANA DE ESPORTES COLETIVOS', 'FPEC', 'Helena Prado', 'tecnico@fpec.org.br', NULL, '11.111.111/0001-11', 7, 0, 0, datetime('now', 'localtime'), 'seed'),
 (2, 'FEDERAÇÃO LITORÂNEA DE BASQUETEBOL', 'FLB', 'Marta Souza', 'tecnico@flb.org.br', NULL, '22.222.222/0001-22', 7, 0, 0, datetime('now', 'localtime'), 'seed'),
 (10, 'FEDERAÇÃO CYRERO DE BASQUETEBOL', 'CYRERO', 'Otávio Reis', 'tecnico@cyrero.org.br', NULL, '10.101.010/0001-10', 7, 0, 0, datetime('now', 'localtime'), 'seed');

INSERT INTO FEDERACAO_R_MODALIDADE (COD_FEDERACAO, COD_MODALIDADE_ESPORTIVA, DAT_CTR_INCLUSAO, NOM_CTR_ACESSO)
 VALUES (1, 1, datetime('now', 'localtime'), 'seed'), (1, 2, datetime('now', 'localtime'), 'seed'), (1, 3, datetime('now', 'localtime'), 'seed'),
        (1, 4, datetime('now', 'localtime'), 'seed'), (1, 5, datetime('now', 'localtime'), 'seed'), (1, 7, datetime('now', 'localtime'), 'seed'),
        (10, 1, datetime('now', 'localtime'), 'seed');

INSERT INTO FILIADO (COD_FILIADO, NOM_RAZAO_SOCIAL, NOM_FANTASIA, COD_CPF_CNPJ, NOM_PRESIDENTE, NOM_CIDADE, SGL_UF, END_EMAIL,
    COD_FEDERACAO, IND_APROVADO, IND_ATIVO, IND_CONVIDADO, DAT_FILIACAO, DAT_CTR_INCLUSAO, NOM_CTR_ACESSO) VALUES
 (1, 'ESPORTE CLUBE AURORA', 'AURORA', '21.000.001/0001-01', 'Rui Campos', 'São Paulo', 'SP', 'contato@ecaurora.com.br', 1, 1, 1, 0, '2010-03-01 00:00:00', datetime('now', 'localtime'), 'seed'),
 (2, 'CLUBE ATLÉTICO BOA VISTA', 'BOA VISTA', '21.000.002/0001-02', 'Sônia Melo', 'Campinas', 'SP', 'contato@cabv.com.br', 1, 1, 1, 0, '2008-07-15 00:00:00', datetime('now', 'localtime'), 'seed'),
 (3, 'ASSOCIAÇÃO DESPORTIVA CYRERO', 'AD CYRERO', '21.000.003/0001-03', 'Ivo Braga', 'Cyrero', 'SP', 'contato@adcyrero.com.br', 10, 1, 1, 0, '2012-02-10 00:00:00', datetime('now', 'localtime'), 'seed'),
 (4, 'SOCIEDADE ESPORTIVA VALE VERDE', 'VALE VERDE', '21.000.004/0001-04', 'Lia Torres', 'Cyrero', 'SP', 'contato@sevv.com.br', 10, 1, 1, 0, '2011-05-20 00:00:00', datetime('now', 'localtime'), 'seed'),
 (9, 'FPEC - SEDE ADMINISTRATIVA', 'FPEC SEDE', '11.111.111/0001-11', 'Helena Prado', 'São Paulo', 'SP', 'sede@fpec.org.br', 1, 1, 1, 0, '2000-01-01 00:00:00', datetime('now', 'localtime'), 'seed');

INSERT INTO LOCAL_COMPETICAO (COD_LOCAL_COMPETICAO, COD_FEDERACAO, COD_FILIADO, NOM_CLUBE, NOM_LOCAL_COMPETICAO, IND_PLACAR_ELETRONICO, IND_PLACAR_24,
    DSC_ENDERECO, NOM_CIDADE, SGL_UF, DAT_CTR_INCLUSAO, NOM_CTR_ACESSO) VALUES
 (1, 1, 1, 'ESPORTE CLUBE AURORA', 'GINÁSIO AURORA', 1, 1, 'Rua das Acácias, 100', 'São Paulo', 'SP', datetime('now', 'localtime'), 'seed'),
 (2, 1, 2, 'CLUBE ATLÉTICO BOA VISTA', 'ESTÁDIO BOA VISTA', 1, 0, 'Av. Brasil, 2000', 'Campinas', 'SP', datetime('now', 'localtime'), 'seed'),
 (3, 10, 3, 'ASSOCIAÇÃO DESPORTIVA CYRERO', 'GINÁSIO CYRERO', 1, 1, 'Praça Central, 1', 'Cyrero', 'SP', datetime('now', 'localtime'), 'seed');

INSERT INTO CATEGORIA_COMPETICAO (COD_CATEGORIA_COMPETICAO, DSC_CATEGORIA_COMPETICAO, QTD_IDADE_INICIO, QTD_IDADE_FIM, COD_FEDERACAO, DAT_CTR_INCLUSAO, NOM_CTR_ACESSO)
 VALUES (1, 'ADULTO', 18, 99, 1, datetime('now', 'localtime'), 'seed'), (10, 'ADULTO', 18, 99, 10, datetime('now', 'localtime'), 'seed');

-- One competition, one game and two teams (one per club) per sport: sport, competition = game = phase code, teams, players
-- on the súmula, period length (s), periods, venue, federation, clubs, day (from today) and hour of the game, name.
CREATE TEMP TABLE esp (modal, cod, ta, tb, qtd, tempo, periodos, lugar, fed, ca, cb, dia, hora, nome);
INSERT INTO temp.esp VALUES
 (1, 1, 1, 2, 12, 600, 4, 1, 1, 1, 2, 1, 19, 'BASQUETE'),
 (4, 2, 3, 4, 14, 0, 5, 1, 1, 1, 2, 1, 21, 'VÔLEI'),
 (2, 3, 5, 6, 16, 1800, 2, 1, 1, 1, 2, 2, 19, 'HANDEBOL'),
 (3, 4, 7, 8, 14, 1200, 2, 1, 1, 1, 2, 2, 21, 'FUTSAL'),
 (5, 5, 9, 10, 18, 2700, 2, 2, 1, 1, 2, 3, 16, 'FUTEBOL'),
 (7, 6, 11, 12, 14, 1500, 2, 2, 1, 1, 2, 3, 10, 'FUTEBOL 7'),
 (1, 10, 13, 14, 12, 600, 4, 3, 10, 3, 4, 1, 20, 'BASQUETE');
CREATE TEMP TABLE equipe AS
 SELECT ta AS cod_time, ca AS clube, modal, cod AS jogo, qtd, nome FROM temp.esp UNION ALL SELECT tb, cb, modal, cod, qtd, nome FROM temp.esp;
CREATE TEMP TABLE prenome (k, nome);
INSERT INTO temp.prenome VALUES (0, 'André'), (1, 'Bruno'), (2, 'Caio'), (3, 'Daniel'), (4, 'Eduardo'), (5, 'Felipe'), (6, 'Gustavo'), (7, 'Henrique'),
 (8, 'Igor'), (9, 'João'), (10, 'Lucas'), (11, 'Marcelo'), (12, 'Nicolas'), (13, 'Otávio'), (14, 'Pedro'), (15, 'Renato'), (16, 'Samuel'),
 (17, 'Tiago'), (18, 'Vinícius'), (19, 'Wagner'), (20, 'Alan'), (21, 'Breno'), (22, 'Cláudio'), (23, 'Diego'), (24, 'Érico'), (25, 'Fábio'),
 (26, 'Gabriel'), (27, 'Heitor'), (28, 'Júlio'), (29, 'Leandro');
CREATE TEMP TABLE sobrenome (k, nome);
INSERT INTO temp.sobrenome VALUES (0, 'Almeida'), (1, 'Barbosa'), (2, 'Cardoso'), (3, 'Dias'), (4, 'Esteves'), (5, 'Ferreira'), (6, 'Gomes'),
 (7, 'Horta'), (8, 'Isidoro'), (9, 'Junqueira'), (10, 'Lopes'), (11, 'Moraes'), (12, 'Nogueira'), (13, 'Oliveira'), (14, 'Pereira'),
 (15, 'Queiroz'), (16, 'Ribeiro'), (17, 'Siqueira'), (18, 'Teixeira'), (19, 'Vasconcelos');

INSERT INTO COMPETICAO (COD_COMPETICAO, COD_FEDERACAO, NOM_COMPETICAO, NOM_ABREVIADO, DSC_ABRANGENCIA, IND_MASCULINO, DAT_INICIO, DAT_TERMINO,
    COD_CATEGORIA_COMPETICAO, QTD_TEMPO_PERIODO, QTD_TEMPO_PRORROGACAO, QTD_PERIODOS, QTD_PRORROGACAO, COD_MODALIDADE_ESPORTIVA, QTD_PONTO_SET,
    QTD_PONTO_SET_DESEMPATE, QTD_SUBSTITUICAO, IND_ACEITA_CONVIDADO, IND_CLASSIFICACAO, IND_SITE, IND_ACEITA_TIME_INCOMPLETO, DAT_CTR_INCLUSAO, NOM_CTR_ACESSO)
 SELECT cod, fed, CASE fed WHEN 10 THEN 'COPA CYRERO DE ' ELSE 'CAMPEONATO PAULISTANO DE ' END || nome || ' ADULTO',
        CASE fed WHEN 10 THEN 'CYRERO ' ELSE 'PAULISTANO ' END || nome, 'ESTADUAL', 1,
        datetime('now', 'localtime', 'start of year'), datetime('now', 'localtime', 'start of year', '+1 year', '-1 day'),
        CASE fed WHEN 10 THEN 10 ELSE 1 END, tempo, CASE WHEN tempo = 0 THEN 0 ELSE 300 END, periodos, CASE WHEN tempo = 0 THEN 0 ELSE 2 END, modal,
        CASE modal WHEN 4 THEN 25 ELSE 0 END, CASE modal WHEN 4 THEN 15 ELSE 0 END, CASE modal WHEN 5 THEN 5 ELSE 0 END, 0, 1, 1, 0,
        datetime('now', 'localtime'), 'seed'
 FROM temp.esp;

INSERT INTO FASE_COMPETICAO (COD_FASE_COMPETICAO, COD_COMPETICAO, NOM_FASE_COMPETICAO, IND_FASE_GRUPO, IND_ABERTA, NUM_SEQUENCIA, DAT_CTR_INCLUSAO, NOM_CTR_ACESSO)
 SELECT cod, cod, 'FASE ÚNICA', 0, 1, 1, datetime('now', 'localtime'), 'seed' FROM temp.esp;

INSERT INTO TIME (COD_TIME, NOM_TIME, NOM_FANTASIA, COD_FILIADO, COD_MODALIDADE_ESPORTIVA, DAT_CTR_INCLUSAO, NOM_CTR_ACESSO)
 SELECT e.cod_time, f.NOM_FANTASIA || ' ' || e.nome, f.NOM_FANTASIA, e.clube, e.modal, datetime('now', 'localtime'), 'seed'
 FROM temp.equipe e JOIN FILIADO f ON f.COD_FILIADO = e.clube;

INSERT INTO INSCRICAO_COMPETICAO (COD_COMPETICAO, COD_TIME, NUM_RANKING, QTD_PONTUACAO, DAT_CTR_INCLUSAO, NOM_CTR_ACESSO)
 SELECT jogo, cod_time, 0, 0, datetime('now', 'localtime'), 'seed' FROM temp.equipe;

INSERT INTO JOGO (COD_JOGO, COD_COMPETICAO, NUM_JOGO, COD_LOCAL_COMPETICAO, IND_CANCELADO, QTD_PLACAR_EQUIPE_A, QTD_PLACAR_EQUIPE_B, DAT_JOGO,
    COD_EQUIPE_A, COD_EQUIPE_B, COD_FEDERACAO, IND_RELATORIO_FISICO, IND_JOGO_INICIADO, IND_WO, NOM_EQUIPE_A, NOM_EQUIPE_B, COD_FASE_COMPETICAO,
    IND_JOGO_ONLINE, NUM_RODADA, IND_IGNORA_PONTUACAO, DAT_CTR_INCLUSAO, NOM_CTR_ACESSO)
 SELECT e.cod, e.cod, printf('%03d', e.cod), e.lugar, 0, 0, 0, datetime('now', 'localtime', 'start of day', '+' || e.dia || ' days', '+' || e.hora || ' hours'),
        e.ta, e.tb, e.fed, 0, 0, 0, a.NOM_TIME, b.NOM_TIME, e.cod, 0, 1, 0, datetime('now', 'localtime'), 'seed'
 FROM temp.esp e JOIN TIME a ON a.COD_TIME = e.ta JOIN TIME b ON b.COD_TIME = e.tb;

INSERT INTO ESCALA_ARBITRAGEM (COD_ESCALA_ARBITRAGEM, COD_JOGO, DAT_CTR_INCLUSAO, NOM_CTR_ACESSO)
 SELECT cod, cod, datetime('now', 'localtime'), 'seed' FROM temp.esp;

-- Athletes: players + 2 per team (codes team * 100 + shirt); all but the last two are on the game's list.
WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 20)
INSERT INTO ATLETA (COD_ATLETA, NOM_ATLETA, NOM_APELIDO_ATLETA, COD_FILIADO, NUM_CAMISA, DAT_NASCIMENTO, IND_MASCULINO_FEMININO, IND_APROVADO,
    IND_ATIVO, IND_SUSPENSO, IND_REVALIDACAO, IND_PROFISSIONAL, NUM_REGISTRO_GERAL, COD_REGISTRO_CBB, DAT_REVALIDACAO, DAT_CTR_INCLUSAO, NOM_CTR_ACESSO)
 SELECT e.cod_time * 100 + n.i, p.nome || ' ' || s.nome, p.nome, e.clube, n.i,
        datetime('now', 'localtime', 'start of day', '-' || (19 + (e.cod_time + n.i) % 12) || ' years', '-' || ((e.cod_time * 7 + n.i * 13) % 300) || ' days'),
        1, 1, 1, 0, 1, 0, printf('%02d.%03d.%03d-%d', e.cod_time, n.i * 37, e.cod_time * 100 + n.i, n.i % 10), printf('%d', 50000 + e.cod_time * 100 + n.i),
        datetime('now', 'localtime', 'start of day', '-30 days'), datetime('now', 'localtime'), 'seed'
 FROM temp.equipe e JOIN n ON n.i <= e.qtd + 2
 JOIN temp.prenome p ON p.k = (e.cod_time * 3 + n.i) % 30 JOIN temp.sobrenome s ON s.k = (e.cod_time * 7 + n.i * 3) % 20;

INSERT INTO ESCALACAO_JOGO (COD_JOGO, COD_ATLETA, NUM_CAMISA, COD_TIME, QTD_PONTUACAO, QTD_FALTA, IND_TITULAR, IND_CAPITAO, QTD_TEMPO_JOGADO,
    IND_DESQUALIFICADO, IND_TITULAR_ENTRADA, IND_RELATORIO, IND_LIBERO, IND_DESQUALIFICADO_SET, IND_SEM_CONDICAO, DAT_CTR_INCLUSAO, NOM_CTR_ACESSO)
 SELECT e.jogo, a.COD_ATLETA, a.NUM_CAMISA, e.cod_time, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, datetime('now', 'localtime'), 'seed'
 FROM temp.equipe e JOIN ATLETA a ON a.COD_ATLETA BETWEEN e.cod_time * 100 + 1 AND e.cod_time * 100 + e.qtd;

-- Staff: head coach (team * 10 + 1) and assistant (team * 10 + 2) of each team, both on the game's list.
INSERT INTO PROFISSIONAL_FILIADO (COD_PROFISSIONAL_FILIADO, COD_FILIADO, NOM_PROFISSIONAL_FILIADO, NOM_APELIDO_PROFISSIONAL_FILIADO, COD_FUNCAO_TECNICA,
    NUM_REGISTRO_PROFISSIONAL, DAT_NASCIMENTO, IND_ATIVO, IND_MASCULINO, IND_REVALIDACAO, NUM_CPF, DAT_CTR_INCLUSAO, NOM_CTR_ACESSO)
 SELECT e.cod_time * 10 + k.k, e.clube, p.nome || ' ' || s.nome, p.nome,
        CASE k.k WHEN 1 THEN coalesce(
            (SELECT MIN(COD_FUNCAO_TECNICA) FROM FUNCAO_TECNICA WHERE COD_MODALIDADE_ESPORTIVA = e.modal
                AND (NOM_FUNCAO_TECNICA LIKE 'TECNICO' OR NOM_FUNCAO_TECNICA LIKE 'TÉCNICO' OR NOM_FUNCAO_TECNICA LIKE 'TREINADOR')),
            (SELECT MIN(COD_FUNCAO_TECNICA) FROM FUNCAO_TECNICA WHERE NOM_FUNCAO_TECNICA LIKE 'TECNICO' OR NOM_FUNCAO_TECNICA LIKE 'TÉCNICO' OR NOM_FUNCAO_TECNICA LIKE 'TREINADOR'))
        ELSE coalesce(
            (SELECT MIN(COD_FUNCAO_TECNICA) FROM FUNCAO_TECNICA WHERE NOM_FUNCAO_TECNICA LIKE 'ASSISTENTE%' AND (COD_MODALIDADE_ESPORTIVA = e.modal OR COD_MODALIDADE_ESPORTIVA IS NULL)),
            (SELECT MIN(COD_FUNCAO_TECNICA) FROM FUNCAO_TECNICA WHERE NOM_FUNCAO_TECNICA NOT LIKE 'TECNICO' AND NOM_FUNCAO_TECNICA NOT LIKE 'TÉCNICO' AND NOM_FUNCAO_TECNICA NOT LIKE 'TREINADOR'))
        END,
        printf('PRO-%04d', e.cod_time * 10 + k.k), datetime('now', 'localtime', 'start of day', '-' || (38 + k.k * 4 + e.cod_time % 9) || ' years'),
        1, 1, 0, printf('%03d.%03d.%03d-%02d', 100 + e.cod_time, 200 + k.k, 300 + e.cod_time * k.k, e.cod_time + k.k), datetime('now', 'localtime'), 'seed'
 FROM temp.equipe e JOIN (SELECT 1 AS k UNION ALL SELECT 2) k
 JOIN temp.prenome p ON p.k = (e.cod_time * 5 + k.k * 11 + 3) % 30 JOIN temp.sobrenome s ON s.k = (e.cod_time * 3 + k.k * 5 + 1) % 20;

INSERT INTO ESCALACAO_PROFISSIONAL (COD_JOGO, COD_PROFISSIONAL_FILIADO, COD_FUNCAO_TECNICA, COD_TIME, QTD_FALTA, IND_DESQUALIFICADO, DAT_CTR_INCLUSAO, NOM_CTR_ACESSO)
 SELECT e.jogo, pf.COD_PROFISSIONAL_FILIADO, pf.COD_FUNCAO_TECNICA, e.cod_time, 0, 0, datetime('now', 'localtime'), 'seed'
 FROM temp.equipe e JOIN PROFISSIONAL_FILIADO pf ON pf.COD_PROFISSIONAL_FILIADO IN (e.cod_time * 10 + 1, e.cod_time * 10 + 2);

INSERT INTO OFICIAL (COD_OFICIAL, COD_FEDERACAO, NOM_OFICIAL, NOM_APELIDO_OFICIAL, NUM_REGISTRO_CBB, NUM_REGISTRO_FMB, COD_CPF_CNPJ, NUM_IDENTIDADE,
    DSC_CATEGORIA_PROFISSIONAL, IND_MASCULINO, NOM_CIDADE, SGL_UF, END_EMAIL, NUM_TELEFONE, IND_ARBITRO, IND_ATIVO, DAT_NASCIMENTO_OFICIAL, DAT_CTR_INCLUSAO, NOM_CTR_ACESSO) VALUES
 (1, 1, 'CARLOS EDUARDO ANDRADE', 'CARLOS ANDRADE', 'CBB-1001', 'F-1001', '101.101.101-01', '11.111.111-1', 'NACIONAL', 1, 'São Paulo', 'SP', 'carlos.andrade@fpec.org.br', '(11) 99999-1001', 1, 1, '1980-04-12 00:00:00', datetime('now', 'localtime'), 'seed'),
 (2, 1, 'MARINA SOUZA LIMA', 'MARINA SOUZA', 'CBB-1002', 'F-1002', '102.102.102-02', '22.222.222-2', 'ESTADUAL', 0, 'São Paulo', 'SP', 'marina.souza@fpec.org.br', '(11) 99999-1002', 1, 1, '1985-09-03 00:00:00', datetime('now', 'localtime'), 'seed'),
 (3, 1, 'RAFAEL LIMA COSTA', 'RAFAEL LIMA', 'CBB-1003', 'F-1003', '103.103.103-03', '33.333.333-3', 'ESTADUAL', 1, 'Campinas', 'SP', 'rafael.lima@fpec.org.br', '(19) 99999-1003', 1, 1, '1978-01-25 00:00:00', datetime('now', 'localtime'), 'seed'),
 (4, 1, 'PAULO DUARTE ROCHA', 'PAULO DUARTE', 'CBB-1004', 'F-1004', '104.104.104-04', '44.444.444-4', 'NACIONAL', 1, 'São Paulo', 'SP', 'paulo.duarte@fpec.org.br', '(11) 99999-1004', 1, 1, '1982-11-30 00:00:00', datetime('now', 'localtime'), 'seed'),
 (5, 1, 'BEATRIZ NUNES PINTO', 'BEATRIZ NUNES', 'CBB-1005', 'F-1005', '105.105.105-05', '55.555.555-5', 'ESTADUAL', 0, 'São Paulo', 'SP', 'beatriz.nunes@fpec.org.br', '(11) 99999-1005', 0, 1, '1990-06-18 00:00:00', datetime('now', 'localtime'), 'seed'),
 (10, 10, 'JORGE ALMEIDA SANTOS', 'JORGE ALMEIDA', 'CBB-2010', 'C-2010', '110.110.110-10', '10.101.010-0', 'NACIONAL', 1, 'Cyrero', 'SP', 'jorge.almeida@cyrero.org.br', '(15) 99999-2010', 1, 1, '1979-08-08 00:00:00', datetime('now', 'localtime'), 'seed'),
 (11, 10, 'PAULO DUARTE ROCHA', 'PAULO DUARTE', 'CBB-1004', 'C-2011', '104.104.104-04', '44.444.444-4', 'NACIONAL', 1, 'São Paulo', 'SP', 'paulo.duarte@fpec.org.br', '(11) 99999-1004', 1, 1, '1982-11-30 00:00:00', datetime('now', 'localtime'), 'seed');

-- Officials on each game: k-th function of the sport by priority (k = 0: head referee).
CREATE TEMP TABLE funcao AS SELECT COD_FUNCAO_OFICIAL AS cod, COD_MODALIDADE_ESPORTIVA AS modal,
 ROW_NUMBER() OVER (PARTITION BY COD_MODALIDADE_ESPORTIVA ORDER BY NUM_PRIORIDADE_OFICIAL, COD_FUNCAO_OFICIAL) - 1 AS k FROM FUNCAO_OFICIAL;
INSERT INTO ESCALA_OFICIAL (COD_OFICIAL, COD_ESCALA_ARBITRAGEM, COD_FUNCAO_OFICIAL, IND_PRESENTE, DAT_CTR_INCLUSAO, NOM_CTR_ACESSO)
 SELECT o.oficial, e.cod, f.cod, 1, datetime('now', 'localtime'), 'seed'
 FROM temp.esp e JOIN (SELECT 1 AS fed, 1 AS oficial, 0 AS k UNION ALL SELECT 1, 4, 1 UNION ALL SELECT 1, 5, 2 UNION ALL SELECT 1, 2, 3 UNION ALL SELECT 1, 3, 4
                        UNION ALL SELECT 10, 10, 0 UNION ALL SELECT 10, 11, 1) o ON o.fed = e.fed
 LEFT JOIN temp.funcao f ON f.modal = e.modal AND f.k = o.k
 ORDER BY e.cod, o.k;

INSERT INTO USUARIO (COD_USUARIO, NOM_USUARIO, NOM_ACESSO, DSC_SENHA, END_EMAIL, COD_FEDERACAO, COD_OFICIAL, COD_FILIADO, COD_PROFISSIONAL_FILIADO,
    IND_ADMINISTRADOR, IND_BLOQUEIO, DSC_MOTIVO_BLOQUEIO, DAT_BLOQUEIO, DAT_EXPIRACAO_SENHA, DAT_ALTERA_SENHA, QTD_DIA_TROCA_SENHA,
    IND_MONITORA_ACESSO, IND_CONSULTA_GLOBAL, IND_LIBERA_BLOQUEIO, IND_FINANCEIRO, IND_PARTICIPA_ATA, DAT_CTR_INCLUSAO, NOM_CTR_ACESSO) VALUES
 (1, 'CARLOS EDUARDO ANDRADE', 'arbitro', 'arbitro123', 'carlos.andrade@fpec.org.br', 1, 1, NULL, NULL, 0, 0, NULL, NULL,
     datetime('now', 'localtime', '+180 days'), datetime('now', 'localtime', '+180 days'), 90, 0, 0, 0, 0, 0, datetime('now', 'localtime'), 'seed'),
 (2, 'RUI CAMPOS', 'filiado', 'filiado123', 'contato@ecaurora.com.br', 1, NULL, 1, NULL, 0, 0, NULL, NULL,
     datetime('now', 'localtime', '+180 days'), datetime('now', 'localtime', '+180 days'), 90, 0, 0, 0, 0, 0, datetime('now', 'localtime'), 'seed'),
 (3, 'HELENA PRADO', 'admin', 'admin123', 'sede@fpec.org.br', 1, NULL, 9, NULL, 1, 0, NULL, NULL,
     datetime('now', 'localtime', '+180 days'), datetime('now', 'localtime', '+180 days'), 90, 0, 1, 1, 0, 0, datetime('now', 'localtime'), 'seed'),
 (4, 'MARINA SOUZA LIMA', 'bloqueado', 'bloqueado123', 'marina.souza@fpec.org.br', 1, 2, NULL, NULL, 0, 1, 'Cadastro de árbitra em revisão pela federação.',
     datetime('now', 'localtime', '-2 days'), datetime('now', 'localtime', '+180 days'), datetime('now', 'localtime', '+180 days'), 90, 0, 0, 0, 0, 0, datetime('now', 'localtime'), 'seed'),
 (5, 'RAFAEL LIMA COSTA', 'expirado', 'expirado123', 'rafael.lima@fpec.org.br', 1, 3, NULL, NULL, 0, 0, NULL, NULL,
     datetime('now', 'localtime', '-1 day'), datetime('now', 'localtime', '+180 days'), 90, 0, 0, 0, 0, 0, datetime('now', 'localtime'), 'seed'),
 (6, 'PAULO DUARTE ROCHA', 'paulo.duarte', 'paulo123', 'paulo.duarte@fpec.org.br', 1, 4, NULL, NULL, 0, 0, NULL, NULL,
     datetime('now', 'localtime', '+180 days'), datetime('now', 'localtime', '+180 days'), 90, 0, 0, 0, 0, 0, datetime('now', 'localtime'), 'seed'),
 (7, 'PAULO DUARTE ROCHA', 'paulo.duarte', 'paulo123', 'paulo.duarte@fpec.org.br', 2, 11, NULL, NULL, 0, 0, NULL, NULL,
     datetime('now', 'localtime', '+180 days'), datetime('now', 'localtime', '+180 days'), 90, 0, 0, 0, 0, 0, datetime('now', 'localtime'), 'seed'),
 (8, 'JORGE ALMEIDA SANTOS', 'cyrero', 'cyrero123', 'jorge.almeida@cyrero.org.br', 10, 10, NULL, NULL, 0, 0, NULL, NULL,
     datetime('now', 'localtime', '+180 days'), datetime('now', 'localtime', '+180 days'), 90, 0, 0, 0, 0, 0, datetime('now', 'localtime'), 'seed');
INSERT INTO USUARIO (COD_USUARIO, NOM_USUARIO, NOM_ACESSO, DSC_SENHA, END_EMAIL, COD_FEDERACAO, COD_FILIADO, COD_PROFISSIONAL_FILIADO, IND_ADMINISTRADOR, IND_BLOQUEIO,
    DAT_EXPIRACAO_SENHA, DAT_ALTERA_SENHA, QTD_DIA_TROCA_SENHA, IND_MONITORA_ACESSO, IND_CONSULTA_GLOBAL, IND_LIBERA_BLOQUEIO, IND_FINANCEIRO, IND_PARTICIPA_ATA,
    DAT_CTR_INCLUSAO, NOM_CTR_ACESSO)
 SELECT 8 + t.cod_time, pf.NOM_PROFISSIONAL_FILIADO, 'tecnico.' || CASE t.cod_time WHEN 1 THEN 'aurora' ELSE 'boavista' END, 'tecnico123', NULL, 1,
        pf.COD_FILIADO, pf.COD_PROFISSIONAL_FILIADO, 0, 0, datetime('now', 'localtime', '+180 days'), datetime('now', 'localtime', '+180 days'), 90, 0, 0, 0, 0, 0,
        datetime('now', 'localtime'), 'seed'
 FROM (SELECT 1 AS cod_time UNION ALL SELECT 2) t JOIN PROFISSIONAL_FILIADO pf ON pf.COD_PROFISSIONAL_FILIADO = t.cod_time * 10 + 1;

DROP TABLE temp.esp;
DROP TABLE temp.equipe;
DROP TABLE temp.prenome;
DROP TABLE temp.sobrenome;
DROP TABLE temp.funcao;
