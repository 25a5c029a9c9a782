-- Schema of agconfig.accdb: the list of companies, C:\Wimdows/agconfig.accdb (the table as 012
-- TabelaDoAccess.CRIAR_TABELA_EMPRESAS creates it), read through the OleDb stand-in (stubs/OleDb).
-- One company, whose data folder is System32, so that a new checkout can start.
CREATE TABLE tbEmpresas (Numeracao INTEGER, CodigoEmpresa TEXT(25), NomeEmpresa TEXT(200), NIF TEXT(50), CaminhoWindows TEXT(100), DataRegisto DATETIME, DataHoraRegisto DATETIME, EhPadrao YESNO, EstaActivada YESNO);
INSERT INTO tbEmpresas VALUES (1, 'AAM01', 'Empresa', 'VAZIO', 'System32', date('now', 'localtime') || ' 00:00:00', datetime('now', 'localtime'), 1, 1);
