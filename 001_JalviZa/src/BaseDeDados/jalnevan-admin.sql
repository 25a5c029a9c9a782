-- The administrator of the company that a new checkout starts with (the user and password that
-- FrmAUTENTICACAO fills in when run from a debug build), added to a database made from jalnevan.sql
-- and jalnevan-modelo.sql; the login's "Esqueci minha senha" mails a new password to its e-mail.
INSERT INTO Tb00Utilizadores (CodigoTipoUtilizador, NomeDeUsuario, PalavraPasse, NomeCompleto, Genero, Conectado, Estado, LastLoginDate, TentativasRestantes, NextUpDateDate, EmailDoUsuario, TelefoneDoUsuario, Apelido, Titulo, CaminhoDaFoto, Excluido) VALUES ('00', 'admin', '123', 'Administrador', '', 0, 'Normal', datetime('now', 'localtime'), 4, datetime('now', 'localtime'), 'suporte@empresa.example', '', 'admin', '', 'Vazio', 0);
-- The administrator's category, as 012 Utilizador.ADICIONAR_USUARIO_PADRAO1 creates it (the login reads it).
INSERT INTO Tb00TiposDeUtilizadores (CodigoModulo, CodigoTipoUtilizador, Designacao, Excluido, ListaDePrivilegios, Numeracao) VALUES ('', '00', 'Super Administrador', 0, '', 0);
