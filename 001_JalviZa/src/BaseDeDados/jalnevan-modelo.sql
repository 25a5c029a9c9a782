-- What a new company's jalnevan.accdb holds beyond the schema (the package that Instalacao.CRIAR_SERVIDOR
-- unpacks, and the company a new checkout starts with).
-- The company's one parameters row, which the program only updates (the company form fills it on first run).
INSERT INTO tb00ParametrosEmpresa (Designacao, Contribuinte, Sede, Tipo, Tamanho, Gerente, Endereco, Email, Site, Telefone1, Telefone2, CapitalSocial, Provincia, Actividade, ComentarioRodapeDaFactura, EnderecoDoFacebook, NumeroINSS)
  VALUES ('Empresa', 'Vazio', 'Vazio', 'Vazio', 'Vazio', 'Vazio', 'Vazio', 'Vazio', 'Vazio', 'Vazio', 'Vazio', '0', 'Vazio', 'Vazio', 'Vazio', 'Vazio', 'Vazio');
