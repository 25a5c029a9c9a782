-- The administrator of the company that a new checkout starts with (the user and password that
-- FrmAUTENTICACAO fills in when run from a debug build), added to a database made from jalnevan.sql
-- and jalnevan-modelo.sql; the login's "Esqueci minha senha" mails a new password to its e-mail.
INSERT INTO Tb00Utilizadores (CodigoTipoUtilizador, NomeDeUsuario, PalavraPasse, NomeCompleto, Genero, Conectado, Estado, LastLoginDate, TentativasRestantes, NextUpDateDate, EmailDoUsuario, TelefoneDoUsuario, Apelido, Titulo, CaminhoDaFoto, Excluido) VALUES ('00', 'admin', '123', 'Administrador', '', 0, 'Normal', datetime('now', 'localtime'), 4, datetime('now', 'localtime'), 'suporte@empresa.example', '', 'admin', '', 'Vazio', 0);
-- The administrator's category, as 012 Utilizador.ADICIONAR_USUARIO_PADRAO1 creates it (the login reads it).
INSERT INTO Tb00TiposDeUtilizadores (CodigoModulo, CodigoTipoUtilizador, Designacao, Excluido, ListaDePrivilegios, Numeracao) VALUES ('', '00', 'Super Administrador', 0, '', 0);
-- The version of the last update run; 'Vazio' makes the first start run the update (FrmAfterUpDATE), which writes it.
INSERT INTO tbConfVariaveisstring (Grupo, Nome, Valor) VALUES ('JALNEVAN', 'JALNEVAN_Versao', 'Vazio');
-- The company's constants that the company form reads and only updates (ConstantesDaEmpresaParte2), and
-- the economic activity of the code's default CAE (Navegacao.CodigoActividadeEconomicaAGT).
INSERT INTO tb100ActEncoAGT (CodigoDaActividadeEconomica, Designacao, Excluido) VALUES ('47420', 'Comércio a retalho', 0);
INSERT INTO tbConfVariaveisstring (Grupo, Nome, Valor) VALUES ('EMPRESA', 'EMPRESA_CAE', '47420'), ('EMPRESA', 'EMPRESA_CodigoDoPais', 'AO'),
  ('EMPRESA', 'EMPRESA_RegimeDoIVA', 'Regime Geral'), ('EMPRESA', 'EMPRESA_CodigoDaMoeda', 'AOA'), ('EMPRESA', 'EMPRESA_SistemaContabilistico', 'F'),
  ('EMPRESA', 'EMPRESA_IdentificacaoDoEstabelecimento', 'Geral'), ('EMPRESA', 'EMPRESA_RegistoComercial', 'Vazio'), ('EMPRESA', 'EMPRESA_DesignacaoComercial', 'Vazio'),
  ('EMPRESA', 'EMPRESA_EnderecoDetalhado', 'Vazio'), ('EMPRESA', 'EMPRESA_NomeDaCidade', 'Vazio'), ('EMPRESA', 'EMPRESA_NumeroFax', 'Vazio'),
  ('EMPRESA', 'EMPRESA_NumeroDaPorta', 'Vazio'), ('EMPRESA', 'EMPRESA_NomeDaRua', 'Vazio'), ('EMPRESA', 'EMPRESA_CodigoPostal', 'Vazio'), ('EMPRESA', 'EMPRESA_TelefoneDaEmpresa3', 'Vazio');
-- The territory that the first-run setup (012 FrmTeritorioPadrao) and the company form offer, and the
-- preferences where the chosen country and province are kept.
INSERT INTO Tb00Paises (CodigoPais, CodigoISO, Designacao, Excluido, Numeracao) VALUES ('AO', 'AO', 'Angola', 0, 1);
INSERT INTO Tb00Provincias (CodigoPais, CodigoProvincia, Designacao, EhCapital, Excluido, Numeracao) VALUES ('AO', 'LDA', 'Luanda', 1, 0, 1);
INSERT INTO Tb00Cidades (CodigoCidade, CodigoProvincia, Designacao, EhCapital, Excluido, Numeracao) VALUES ('LDA01', 'LDA', 'Luanda', 1, 0, 1);
INSERT INTO tbConfVariaveisstring (Grupo, Nome, Valor) VALUES ('GERAL', 'NomePaisPadrao', 'Vazio'), ('GERAL', 'NomeProvinciaPadrao', 'Vazio');
