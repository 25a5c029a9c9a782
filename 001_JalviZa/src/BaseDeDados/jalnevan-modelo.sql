-- What a new company's jalnevan.accdb holds beyond the schema (the package that Instalacao.CRIAR_SERVIDOR
-- unpacks, and the company a new checkout starts with): the rows that the program reads by a fixed code or
-- only updates, each in the state that the code treats as unset, or that the installer's own resets
-- (EsvaziarTabelasPadrao, EsvaziarVariaveis) leave it in.
-- The company's one parameters row, which the program only updates (the company form fills it on first run).
INSERT INTO tb00ParametrosEmpresa (Designacao, Contribuinte, Sede, Tipo, Tamanho, Gerente, Endereco, Email, Site, Telefone1, Telefone2, CapitalSocial, Provincia, Actividade, ComentarioRodapeDaFactura, EnderecoDoFacebook, NumeroINSS, LogotipoExclido)
  VALUES ('Empresa', 'Vazio', 'Vazio', 'Vazio', 'Vazio', 'Vazio', 'Vazio', 'Vazio', 'Vazio', 'Vazio', 'Vazio', '0', 'Vazio', 'Vazio', 'Vazio', 'Vazio', 'Vazio', 0);
-- Text preferences (ProcuradorDePreferencias' writers only UPDATE). JALNEVAN_Versao 'Vazio' makes the first
-- start run the update (FrmAfterUpDATE), which writes it. The company's constants that the company form reads
-- (ConstantesDaEmpresaParte2) and the default CAE, whose activity follows. The chosen country and province
-- (FrmTeritorioPadrao, FrmCliente). Invoice size and layout (FzDefinicoesDefacturas, Impressora). The name and
-- code "of the moment" that the category shortcuts hand back (ActualizeAgora, Buscar). The machine's identity
-- (LicencaFisica) and MAC (LicencaDoAplicativo), and the default payment method's name (PADRONIZAR_ESTA_FORMA).
INSERT INTO tb100ActEncoAGT (CodigoDaActividadeEconomica, Designacao, Excluido) VALUES ('47420', 'Comércio a retalho', 0);
INSERT INTO tbConfVariaveisstring (Grupo, Nome, Valor) VALUES ('JALNEVAN', 'JALNEVAN_Versao', 'Vazio'),
  ('EMPRESA', 'EMPRESA_CAE', '47420'), ('EMPRESA', 'EMPRESA_CodigoDoPais', 'AO'),
  ('EMPRESA', 'EMPRESA_RegimeDoIVA', 'Regime Geral'), ('EMPRESA', 'EMPRESA_CodigoDaMoeda', 'AOA'), ('EMPRESA', 'EMPRESA_ApelidoDaMoeda', 'AOA'), ('EMPRESA', 'EMPRESA_SistemaContabilistico', 'F'),
  ('EMPRESA', 'EMPRESA_IdentificacaoDoEstabelecimento', 'Geral'), ('EMPRESA', 'EMPRESA_RegistoComercial', 'Vazio'), ('EMPRESA', 'EMPRESA_DesignacaoComercial', 'Vazio'),
  ('EMPRESA', 'EMPRESA_EnderecoDetalhado', 'Vazio'), ('EMPRESA', 'EMPRESA_NomeDaCidade', 'Vazio'), ('EMPRESA', 'EMPRESA_NumeroFax', 'Vazio'),
  ('EMPRESA', 'EMPRESA_NumeroDaPorta', 'Vazio'), ('EMPRESA', 'EMPRESA_NomeDaRua', 'Vazio'), ('EMPRESA', 'EMPRESA_CodigoPostal', 'Vazio'), ('EMPRESA', 'EMPRESA_TelefoneDaEmpresa3', 'Vazio'),
  ('EMPRESA', 'EMPRESA_FormaPgmtoPadrao', 'Numerário'), ('GERAL', 'NomePaisPadrao', 'Vazio'), ('GERAL', 'NomeProvinciaPadrao', 'Vazio'),
  ('VENDA', 'TamanhoFactura', 'Vazio'), ('VENDA', 'TamanhoFacturaRecibo', 'Vazio'), ('VENDA', 'DocModel_Venda_FT', 'Vazio'), ('VENDA', 'DocModel_Venda_FR', 'Vazio'),
  ('VENDA', 'DocModel_Venda_PP', 'Vazio'), ('VENDA', 'DocModel_Venda_NC', 'Vazio'), ('VENDA', 'DocModel_Venda_RC', 'Vazio'),
  ('GERAL', 'NomeDoMemento', 'Vazio'), ('GERAL', 'CodigigoDoMemento', 'Vazio'), ('MAQUINA', 'UUID', 'Vazio'), ('MAQUINA', 'MotherBoardID', 'Vazio'),
  ('MAQUINA', 'HdID', 'Vazio'), ('MAQUINA', 'BiosID', 'Vazio'), ('MAQUINA', 'CpuID', 'Vazio'), ('MAQUINA', 'PcNameID', 'Vazio'), ('MAQUINA', 'MacEdress', 'Vazio');
-- The e-invoicing keys (FrmConfigChavePRODUTOR, FrmAdrirFE, MinhasChaves) and the invoice's footer note.
INSERT INTO tbConfVariaveisStringRich (Grupo, Nome, Valor) VALUES ('FE', 'MinhaFE', 'Vazio'), ('FE', 'NossaFE', 'Vazio'), ('FE', 'ClientePrivFE', 'Vazio'),
  ('FE', 'ClientePubFE', 'Vazio'), ('GERAL', 'GERAL_NotaDeRodapeNaFactura1', 'Vazio');
-- Yes/no preferences: joined to e-invoicing (FrmAdrirFE, Navegacao.DEFINIR_CHAVES), company configured
-- (F00Empresa1, ModuloESTADO), contingency and maintenance, testing, and the installer's flags.
INSERT INTO tbConfVariveisBoleanas (Grupo, Nome, Valor) VALUES ('FE', 'AderiuNaFE', 0), ('GERAL', 'GERAL_EmpresaJaFoiConfigurada', 0), ('FE', 'EstamosEmContingencia', 0),
  ('GERAL', 'EstamosEmManutencao', 0), ('JALNEVAN', 'JALNEVAN_WeAreTesting', 0), ('JALNEVAN', 'WeAreSafting', 0), ('VENDA', 'VENDA_PrevisualizarFactura', 0),
  ('GERAL', 'AindaNaoterminamoDeInstalar', 0), ('MAQUINA', 'EnderecoMacFoiRegistado', 0);
-- The levels of product categories that "Gerir Categorias" and the product forms open (ModuloProduto); no
-- screen writes it, so it ships at one level, under the category GERAL below.
INSERT INTO tbConfVariveisInteiras (Nome, Valor) VALUES ('VENDA_NiveisDeCategorias', 1);
-- The date of the last document sent to the tax authority (ClasseGeralAGT, which only updates it).
INSERT INTO tbConfVariveisDatas (Grupo, Nome, Valor) VALUES ('FE', 'LastdateDoEmitedNata', '2000-01-01 00:00:00');
-- The territory that the first-run setup (012 FrmTeritorioPadrao) and the company form offer, and the
-- municipalities of that province that saving a client joins (ClienteDaQui, ClienteResumoParaVendaDaqui).
INSERT INTO Tb00Paises (CodigoPais, CodigoISO, Designacao, Excluido, Numeracao) VALUES ('AO', 'AO', 'Angola', 0, 1);
INSERT INTO Tb00Provincias (CodigoPais, CodigoProvincia, Designacao, EhCapital, Excluido, Numeracao) VALUES ('AO', 'LDA', 'Luanda', 1, 0, 1);
INSERT INTO Tb00Cidades (CodigoCidade, CodigoProvincia, Designacao, EhCapital, Excluido, Numeracao) VALUES ('LDA01', 'LDA', 'Luanda', 1, 0, 1);
INSERT INTO Tb00Municipios (CodigoMunicipio, CodigoProvincia, Designacao, EhCapital, Excluido, Numeracao) VALUES ('01', 'LDA', 'Luanda', 1, 0, 1),
  ('02', 'LDA', 'Belas', 0, 0, 2), ('03', 'LDA', 'Cacuaco', 0, 0, 3), ('04', 'LDA', 'Cazenga', 0, 0, 4), ('05', 'LDA', 'Icolo e Bengo', 0, 0, 5),
  ('06', 'LDA', 'Kilamba Kiaxi', 0, 0, 6), ('07', 'LDA', 'Quiçama', 0, 0, 7), ('08', 'LDA', 'Talatona', 0, 0, 8), ('09', 'LDA', 'Viana', 0, 0, 9);
-- The final consumer (client "0", which the installer keeps and a new FR starts with) and the categories "0".
INSERT INTO tb01CategoriaClientes (CodigoCategoriaCliente, Designacao, Comentario, Excluido, Numeracao) VALUES ('0', 'Geral', '', 0, 1);
INSERT INTO tb01CategoriaFornecedores (CodigoCategoriaFornecedor, Designacao, Comentario, Excluido, Numeracao) VALUES ('0', 'Geral', '', 0, 1);
INSERT INTO tb01Clientes (Numeracao, CodigoCliente, Designacao, CodigoCategoriaCliente, Endereco, Telefone1, Telefone2, Email, Site, Contribuinte, Comentario, Excluido,
  CodigoDeContas, NomeCidade, CodigoPostal, NumeroDoFax, IdAutoFacturacao, EnderecoDeExpedicao, EnderecoDeFacturacao, CodigoProvincia, CodigoMunicipio, CodigoPais,
  NomeDaRua, NumeroDaPorta, NomeDeContactoNaEmpresa, LimiteDeCredito, CompanyName, EnderecoPadraoXML, NumeroComprasDeProduto, NumeroComprasDeServicos, VolumeDeCompras,
  DataDaPrimeiraCompra, DataDaUltimaCompra, SaldoContacorrente, CanalDeNotificacao, DataRegisto, GeneroDoCliente, TipoDeContabilidade, FoiValidadoAGT, CodigoFornecedor)
  VALUES (1, '0', 'Consumidor Final', '0', 'Luanda', '', '', '', '', '999999999', '', 0, '', 'Luanda', '', '', '', 'Luanda', 'Luanda', 'LDA', '01', 'AO',
  '', '', '', 0, 'Consumidor Final', '', 0, 0, 0, date('now', 'localtime'), date('now', 'localtime'), 0, 'Email', date('now', 'localtime'), 'Empresa', 'N', 0, '');
-- Products: the super category and category "0" (GERAL) that one level of categories files under, the unit
-- "0" and the withholding type "Padrao" that every product saves with (FrmProdutoVDRG, ProdutoCadastro).
INSERT INTO tb03SuperCategoriaProdutos (CodigoSuperCategoriaProduto, Designacao, Comentario, Excluido, Expira, Numeracao) VALUES ('0', 'GERAL', '', 0, 0, 1);
INSERT INTO tb03CategoriaProdutos (CodigoCategoriaProduto, CodigoSuperCategoriaProduto, Designacao, Comentario, Excluido, Expira, Numeracao) VALUES ('0', '0', 'GERAL', '', 0, 0, 1);
INSERT INTO tb03UnidadeProdutos (CodigoUnidadeProduto, Designacao, Comentario, Abreviatura, Excluido, Numeracao, Quantidade) VALUES ('0', 'Unidade', '', 'Un', 0, 1, 1);
INSERT INTO tb100TiposDeRetencoes (CodigoTipoRetencao, CodigoTipoRetencaoAGT, DescricaoRetencaoAGT, Designacao, TaxaRetencao, Activo, Padrao, Numeracao, CodigoFuncaoFuncionario)
  VALUES ('Padrao', 'NS', 'Sem retenção', 'Sem retenção', 0, 1, 1, 1, '');
-- The tax category and the taxes that the product and sale screens offer (Imposto27: IVA at 14% and the
-- exempt IVA, ISE), and the exemption reasons: "IVA" is the taxed products' (BUSCAR_MOTIVO_PADRAO_do_iva),
-- M00 and M04 the simplified and exclusion regimes' (ProdutoOuServico).
INSERT INTO tb100CategoriaImpostos (CodigoCategoriaImposto, Designacao) VALUES ('IVA', 'Imposto sobre o Valor Acrescentado');
INSERT INTO tb100Impostos (CodigoImposto, CodigoImpostoAGT, CodigoCategoriaImposto, PaisDoImposto, DescricaoDoImposto, DataDeFimDeVigencia, TaxaDoImposto, EhEstatico, MontanteDoImposto, Estado, Excluido)
  VALUES ('NOR', 'NOR', 'IVA', 'AO', 'IVA 14%', '2099-12-31 00:00:00', 14, 0, 0, 'Activo', 0), ('ISE', 'ISE', 'IVA', 'AO', 'IVA Isento', '2099-12-31 00:00:00', 0, 0, 0, 'Activo', 0);
INSERT INTO tb100MotivosDeIsencao (Numeracao, NumeracaoDoGrupo, CodigoCategoriaImposto, CodigoMotivo, Designacao, DescricaoAGT, DescricaoSigenatica, Lei, RegimeDoIVA, EhParanada, Activo, Excluido)
  VALUES (1, 1, 'IVA', 'IVA', 'Sem isenção', 'Sem isenção (sujeito a IVA)', 'Sem isenção', '', 'Regime Geral', 1, 0, 0),
  (2, 2, 'IVA', 'M00', 'Regime Transitório', 'Regime Transitório', 'Regime Transitório', '', 'Regime Simplificado', 0, 1, 0),
  (3, 2, 'IVA', 'M02', 'Não sujeita', 'Transmissão de bens e serviço não sujeita', 'Não sujeita', '', 'Regime Geral', 0, 1, 0),
  (4, 2, 'IVA', 'M04', 'Regime de não sujeição', 'IVA - Regime de não sujeição', 'Regime de não sujeição', '', 'Regime de Exclusão', 0, 1, 0);
-- The document types that the program issues, their series unset until the first save of the company data
-- gives them the year's (F00Empresa1.CRIAR_NOVA_SERIE_DE_DOCUMENTOS) or the e-invoicing join its own.
INSERT INTO tb100TiposDocAGT (Numeracao, CodigoTipoDocumento, Designacao, Apelido, Modulo, Comentario, Excluido, CodigoSerieAplicacao, CodigoSerieManual, CodigoSerieIntegrado, ModeloDaFactura)
  VALUES (1, 'FT', 'Factura', 'FT', 'Geral', '', 0, 'Vazio', 'Vazio', 'Vazio', 'Vazio'), (2, 'FR', 'Factura-Recibo', 'FR', 'Geral', '', 0, 'Vazio', 'Vazio', 'Vazio', 'Vazio'),
  (3, 'NC', 'Nota de Crédito', 'NC', 'Geral', '', 0, 'Vazio', 'Vazio', 'Vazio', 'Vazio'), (4, 'RC', 'Recibo', 'RC', 'Geral', '', 0, 'Vazio', 'Vazio', 'Vazio', 'Vazio'),
  (5, 'PP', 'Factura Pró-forma', 'PP', 'Geral', '', 0, 'Vazio', 'Vazio', 'Vazio', 'Vazio');
-- Payment methods, cash (Numerário) the default and the only one in use until FrmFormasPgmto turns others on
-- (FormasDePagamentoBD), and the currencies: the kwanza the default, the dollar whose rate the credit note's
-- print reads (NotaCreditoRELATORIO), unset and off until FrmMoedas.
INSERT INTO tb100FormasDePgmto (Numeracao, CodigoForma, Designacao, Comentario, Conta, EhPadrao, VamosUsar, TaxaDesconto) VALUES (1, 'NU', 'Numerário', '', 'Caixa', 1, 1, 0),
  (2, 'TB', 'Transferência Bancária', '', 'Banco', 0, 0, 0), (3, 'CC', 'Cartão de Crédito', '', 'Banco', 0, 0, 0), (4, 'CD', 'Cartão de Débito', '', 'Banco', 0, 0, 0),
  (5, 'CH', 'Cheque', '', 'Banco', 0, 0, 0);
INSERT INTO tb100Moedas (CodigoMoeda, NomeDaMoeda, TaxaDeCambio, Activo, Padrao) VALUES ('AOA', 'Kwanza', 1, 1, 1), ('USD', 'Dólar', 1, 0, 0);
-- The signer that the inventory's and write-off's prints read (DCO), as the installer leaves it (VARIAVEIS_ASSINANTES).
INSERT INTO tbConfVariaveisAssinantes (CodigoAssinante, Designacao, TituloDoAssinante, TituloHonorifico, NomeDoAssinante, Genero, Numeroordem) VALUES ('DCO', 'Director Comercial', 'Director Comercial', 'Sr', 'Admin', 'M', 1);
-- The modules whose licence the sales menus look up (VD, PS): the demo serial and no key, installed and registered
-- on 2000-01-01, so no demo time is left; the licence code decides the rest.
INSERT INTO tb00Registos (CodigoDoModulo, NomeDoModulo, Serial, DataInstalacao, DataRegisto, DataUltimaActualizacao, NomeDoComputador, EstadoDeActividade, NsabiVersion, LastKeyTime, ParceiroKey)
  VALUES ('VD', 'Vendas', 'Demo', '2000-01-01 00:00:00', '2000-01-01 00:00:00', '2000-01-01 00:00:00', 'PC', 0, '0', '0', 'Nenhuma'),
  ('PS', 'Prestação de Serviços', 'Demo', '2000-01-01 00:00:00', '2000-01-01 00:00:00', '2000-01-01 00:00:00', 'PC', 0, '0', '0', 'Nenhuma');
