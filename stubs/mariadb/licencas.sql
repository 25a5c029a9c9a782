-- Schema of the licence server's database (MySQL, reached by 001 Conector / ConexaoComMYSQL /
-- LicencaDoAplicativo / ModuloDoJalnevan / BuscasMySql), loaded into the local MariaDB by
-- stubs/services.sh. It holds no licence, module or user row, so every licence check is refused.
CREATE DATABASE IF NOT EXISTS bd_principal;
USE bd_principal;
CREATE TABLE IF NOT EXISTS tb00licencas (CodigoLicenca TEXT, SerialDaLicenca TEXT, CodigoDeVerificacao TEXT, CodigoModuloNasLicencas TEXT, CodigoClienteNasLicencas TEXT, CodigoVendaNasLicencas TEXT, CodigoDetalheDaVendaNasLicencas TEXT, CodigoFacturaAgtNasLicencas TEXT, ApelidoDaEmpresa TEXT, NifDoClienteNasLicencas TEXT, EmailDoClienteNasLicencas TEXT, TelefoneDoClienteNasLicencas TEXT, NomeDeUsuarioNasLicencas TEXT, NomeDeUsuarioNaLicencaAprovador TEXT, EnderecoMacDaLicenca TEXT, EstadoDaLicenca TEXT, LicencaActivada INT, NumeroMaquinasActivas INT, NumeroMaquinasMaximo INT, TempoEmDias TEXT, DataActivacao DATETIME, DataCompletaDeActivacao DATETIME, DataRegistoDaLicenca DATETIME, EstatisticaAnoDaLicenca TEXT, EstatisticaMesDaLicenca TEXT, EstatisticaSemestreDaLicenca TEXT, EstatisticaTrimestreDaLicenca TEXT);
CREATE TABLE IF NOT EXISTS tblicencas (Numeracao INT, CodigoLicenca TEXT, SerialDaLicenca TEXT, CodigoDeVerificacao TEXT, CodigoModuloNaLicenca TEXT, CodigoFacturaAGT TEXT, CodigoFacturaJalnevan TEXT, ApelidoDaEmpresa TEXT, NifDoCliente TEXT, EmailDoCliente TEXT, TelefoneDoCliente TEXT, NomeDeUsuarioNaLicenca TEXT, Estado TEXT, LicencaActivada TEXT, NumeroMaquinasActivas DOUBLE, NumeroMaquinasMaximo INT, TempoEmDias TEXT, DataActivacao DATETIME, DataCompletaDeActivacao DATETIME, DataRegisto DATETIME);
CREATE TABLE IF NOT EXISTS tb00modulosdojalnevan (CodigoModulo TEXT, ApelidoDoAplicativo TEXT, DesignacaoDoAplicativo TEXT);
CREATE TABLE IF NOT EXISTS tbmodulosdojalnevan (CodigoModulo TEXT, DesignacaoDoAplicativo TEXT);
CREATE TABLE IF NOT EXISTS tbutilizadores (NomeDeUsuario TEXT, SenhaDoUsuario TEXT);
