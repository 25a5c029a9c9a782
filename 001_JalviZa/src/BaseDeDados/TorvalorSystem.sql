-- Schema of TorvalorSystem.accdb: the catalogue beside the program, the source of the updates copied into each company's database.
-- Read by the program through the OleDb stand-in (stubs/OleDb), which opens the file with SQLite.
-- Types as SQLite returns them to the code: codes TEXT, Numeracao INT, amounts DOUBLE, dates DATETIME
-- (ISO text), yes/no YESNO stored as 0/1.
CREATE TABLE AtributosADD (CodigoAributo TEXT, CodigoTipoDeDados TEXT, JaExiste YESNO DEFAULT 0, LetraTipoDados TEXT, NomeAtributo TEXT, NomeTabela TEXT, NumeroOrdem INT, TipoDeDados TEXT, TipoDeDadosDetalhe TEXT, ValorPadrao TEXT, VersaoDoAplicativo TEXT);
CREATE TABLE TabelasADD (CodigoSqlTabela TEXT, CodigoTabela TEXT, JaExiste YESNO DEFAULT 0, NomeTabela TEXT, NumeroOrdem INT, SqlRegistosPadrao TEXT, ValorPadrao TEXT, VersaoDoAplicativo INT);
CREATE TABLE tb00PreferenciasGerais (Nome TEXT, Valor DOUBLE);
CREATE TABLE tb00TitulosPopulares (DesignacaoSimples TEXT, Genero TEXT);
CREATE TABLE tb100MotivosDeIsencao (Activo YESNO DEFAULT 0, CodigoCategoriaImposto TEXT, CodigoMotivo TEXT, DescricaoAGT TEXT, DescricaoSigenatica TEXT, Designacao TEXT, EhParanada YESNO DEFAULT 0, Excluido YESNO DEFAULT 0, Lei TEXT, Numeracao INT, NumeracaoDoGrupo INT, RegimeDoIVA TEXT);
CREATE TABLE tbConfVariaveisstring (Grupo TEXT, Nome TEXT, Valor TEXT);
CREATE TABLE tbConfVariaveisStringRich (Grupo TEXT, Nome TEXT, Valor TEXT);
CREATE TABLE tbConfVariveisBoleanas (Grupo TEXT, Nome TEXT, Valor YESNO DEFAULT 0);
CREATE TABLE tbConfVariveisDatas (Grupo TEXT, Nome TEXT, Valor DATETIME);
CREATE TABLE tbConfVariveisInteiras (Nome TEXT, Valor INT);
CREATE TABLE VariaveisADD (DescricaoDoGrupo TEXT, Grupo TEXT, Nome TEXT, Numeracao INT, Observacao TEXT, Tabela TEXT, Valor TEXT);
CREATE TABLE VariaveisDeSistema (Nome TEXT, Valor TEXT);
