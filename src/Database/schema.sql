-- Almox: the databases, tables and columns the program reads and writes, in their plainest form.
-- Loaded by .ci/run and by the README's start command. Seeds only what a start needs.
-- The program's SQL expects MySQL's non-strict mode: a cancellation that empties a balance sets
-- preco_medio = saldo_financeiro / saldo_fisico, a division by zero that must give 0, not an error.
SET GLOBAL sql_mode = 'NO_ENGINE_SUBSTITUTION';
CREATE DATABASE IF NOT EXISTS selteza CHARACTER SET utf8;
CREATE DATABASE IF NOT EXISTS almox_matriz CHARACTER SET utf8;

-- the start: login, company and regional choice, configuration, logs
SET NAMES utf8mb4;
CREATE TABLE IF NOT EXISTS selteza.usuarios (
  id INT AUTO_INCREMENT PRIMARY KEY, login VARCHAR(50) NOT NULL, nome VARCHAR(100), senha VARCHAR(100),
  administrador TINYINT NOT NULL DEFAULT 0, perfil_menu INT NULL, ultimo_acesso DATETIME NULL);
CREATE TABLE IF NOT EXISTS selteza.usuarios_empresas (
  id_usuario INT NOT NULL, empresa VARCHAR(50) NOT NULL, id_sistema INT NOT NULL, id_permissao TINYINT NOT NULL DEFAULT 1);
CREATE TABLE IF NOT EXISTS selteza.sistemas (id INT PRIMARY KEY, nome VARCHAR(100), prefixo_tabelas VARCHAR(20));
CREATE TABLE IF NOT EXISTS selteza.menu_sistema (
  id_sistema INT NOT NULL, id_parent INT NOT NULL, id_children INT NOT NULL, name VARCHAR(150), text VARCHAR(150));
CREATE TABLE IF NOT EXISTS selteza.perfil_menu_item (id_perfil INT NOT NULL, id_sistema INT NOT NULL, name VARCHAR(150) NOT NULL,
  PRIMARY KEY (id_perfil, id_sistema, name));
CREATE TABLE IF NOT EXISTS selteza.configuracao (
  id INT AUTO_INCREMENT PRIMARY KEY, parametro VARCHAR(150) NOT NULL, valor TEXT, descricao VARCHAR(255));
CREATE TABLE IF NOT EXISTS almox_matriz.configuracao (
  id INT AUTO_INCREMENT PRIMARY KEY, parametro VARCHAR(150) NOT NULL, valor TEXT, descricao VARCHAR(255));
CREATE TABLE IF NOT EXISTS almox_matriz.empresa (
  id_empresa INT PRIMARY KEY, negocio INT NOT NULL DEFAULT 0, nome VARCHAR(150), logotipo BLOB, municipio VARCHAR(100) NOT NULL DEFAULT '');
CREATE TABLE IF NOT EXISTS almox_matriz.regional (id INT PRIMARY KEY, descricao VARCHAR(100));
CREATE TABLE IF NOT EXISTS almox_matriz.fechamento_diario (
  id INT AUTO_INCREMENT PRIMARY KEY, regional INT NOT NULL, data_ativa DATE NOT NULL);
CREATE TABLE IF NOT EXISTS almox_matriz.rastreamento (
  id INT AUTO_INCREMENT PRIMARY KEY, cod_usuario INT, login_usuario VARCHAR(50), nome_computador BLOB,
  mac_address BLOB, descricao BLOB, data DATETIME, versao VARCHAR(20));
CREATE TABLE IF NOT EXISTS almox_matriz.erro (
  id INT AUTO_INCREMENT PRIMARY KEY, cod_usuario INT, login_usuario VARCHAR(50), descricao TEXT, form VARCHAR(100),
  `sql` TEXT, data DATETIME, nome_computador VARCHAR(100), mac_address VARCHAR(50), versao VARCHAR(20),
  codigo_empresa VARCHAR(20), nome_empresa VARCHAR(150), sistema VARCHAR(50), versao_odbc VARCHAR(50));
-- seed: one user (login almox, password almox, stored as Crypt gives it), one company, one regional, an active date
INSERT IGNORE INTO selteza.sistemas (id, nome, prefixo_tabelas) VALUES (1, 'AlmoxWin.NET', 'almox');
INSERT IGNORE INTO selteza.usuarios (id, login, nome, senha, administrador) VALUES (1, 'almox', 'Usuário Almox', 'áìíïø', 1);
INSERT INTO selteza.usuarios_empresas (id_usuario, empresa, id_sistema, id_permissao)
  SELECT 1, 'matriz', 1, 1 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM selteza.usuarios_empresas WHERE id_usuario = 1);
INSERT IGNORE INTO almox_matriz.empresa (id_empresa, negocio, nome, logotipo) VALUES (1, 1, 'Empresa Matriz',
  X'89504e470d0a1a0a0000000d49484452000000010000000108060000001f15c4890000000d49444154789c63f8ffff3f030008fc02fea79aa0a00000000049454e44ae426082');
INSERT IGNORE INTO almox_matriz.regional (id, descricao) VALUES (1, 'Regional Sede');
INSERT INTO almox_matriz.fechamento_diario (regional, data_ativa)
  SELECT 1, '2026-12-01' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM almox_matriz.fechamento_diario);
INSERT INTO almox_matriz.configuracao (parametro, valor, descricao)
  SELECT 'modo.Sistema', '0', 'Modo do sistema' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM almox_matriz.configuracao WHERE parametro = 'modo.Sistema');
-- seed: the settings the jobs read, the integrations pointed at this schema's own databases
INSERT INTO almox_matriz.configuracao (parametro, valor, descricao) SELECT s.p, s.v, s.d FROM (
  SELECT 'integracao.bd.contab' p, 'contab' v, 'Banco da contabilidade' d UNION ALL
  SELECT 'integracao.bd.contab.planocontas', 'contab', 'Banco do plano de contas' UNION ALL
  SELECT 'integracao.bd.financeiro', 'financeiro_melvodex', 'Banco do financeiro' UNION ALL
  SELECT 'integracao.bd.vida', 'vida', 'Banco do Vida.NET' UNION ALL
  SELECT 'integracao.bd.veiculos', 'veiculos', 'Banco do sistema de veículos' UNION ALL
  SELECT 'integracao.bd.fiscal', 'fiscal', 'Banco do sistema fiscal (Reinf)' UNION ALL
  SELECT 'tamanho_campo_conta', '21', 'Tamanho da conta contábil (máscara 0000.0.00.00.00.0.000)' UNION ALL
  SELECT 'pula.lancto.financeiro', 'N', 'Pular o lançamento no financeiro (S/N)' UNION ALL
  SELECT 'dia.venc.tributo', '20', 'Dia de vencimento dos tributos retidos' UNION ALL
  SELECT 'espelho.classe_tensao.indice', '-1', 'Classe de tensão da ODI (-1: à escolha)' UNION ALL
  SELECT 'ano_mes', '202612', 'Mês aberto dos custos de veículos (aaaamm)') s
  WHERE NOT EXISTS (SELECT 1 FROM almox_matriz.configuracao c WHERE c.parametro = s.p);

-- frmSaida, frmRazao, reparo
CREATE TABLE IF NOT EXISTS almox_matriz.almox (id VARCHAR(5) PRIMARY KEY);
ALTER TABLE almox_matriz.almox ADD COLUMN IF NOT EXISTS descricao VARCHAR(100), ADD COLUMN IF NOT EXISTS estocado TINYINT NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS arredonda TINYINT NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS almox_matriz.natureza (id INT AUTO_INCREMENT PRIMARY KEY);
CREATE TABLE IF NOT EXISTS almox_matriz.natureza_modelo_ordem (id INT NOT NULL PRIMARY KEY, modelo_ordem VARCHAR(50));
ALTER TABLE almox_matriz.natureza ADD COLUMN IF NOT EXISTS descricao VARCHAR(100), ADD COLUMN IF NOT EXISTS tipo VARCHAR(50),
  ADD COLUMN IF NOT EXISTS almox VARCHAR(5), ADD COLUMN IF NOT EXISTS movimento CHAR(1), ADD COLUMN IF NOT EXISTS regional INT,
  ADD COLUMN IF NOT EXISTS conta_deb VARCHAR(30) NOT NULL DEFAULT '', ADD COLUMN IF NOT EXISTS conta_cred VARCHAR(30) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS historico VARCHAR(255) NOT NULL DEFAULT '', ADD COLUMN IF NOT EXISTS preco_medio INT NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS almox_matriz.material_detalhe (id INT NOT NULL, almox VARCHAR(5) NOT NULL, regional INT NOT NULL,
  PRIMARY KEY (id, almox, regional));
ALTER TABLE almox_matriz.material_detalhe ADD COLUMN IF NOT EXISTS saldo_fisico DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS saldo_financeiro DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS preco_medio DOUBLE NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS almox_matriz.material_minmax (id INT NOT NULL, almox VARCHAR(5) NOT NULL, regional INT NOT NULL,
  minimo DOUBLE NOT NULL DEFAULT 0, maximo DOUBLE NOT NULL DEFAULT 0, tolerancia_min DOUBLE NOT NULL DEFAULT 0,
  tolerancia_max DOUBLE NOT NULL DEFAULT 0, PRIMARY KEY (id, almox, regional));
CREATE TABLE IF NOT EXISTS almox_matriz.inventario (id INT AUTO_INCREMENT PRIMARY KEY, almox VARCHAR(5) NOT NULL, regional INT NOT NULL, data DATE NOT NULL,
  id_material INT NOT NULL, descricao VARCHAR(255), unidade VARCHAR(10), saldo_fisico DOUBLE NOT NULL DEFAULT 0, quantidade DOUBLE NOT NULL DEFAULT 0,
  fechado TINYINT NOT NULL DEFAULT 0, id_usuario INT, UNIQUE KEY (almox, regional, data, id_material));
-- frmRelEstoqueSeguranca: the minimum and maximum stock per material and almox (modPesquisa's p7MatMinMax)
CREATE TABLE IF NOT EXISTS almox_matriz.setor (id INT AUTO_INCREMENT PRIMARY KEY, descricao VARCHAR(100));
CREATE TABLE IF NOT EXISTS almox_matriz.centro_custo (id INT AUTO_INCREMENT PRIMARY KEY, descricao VARCHAR(100), id_setor INT);
CREATE TABLE IF NOT EXISTS almox_matriz.ordem (id INT AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE almox_matriz.ordem ADD COLUMN IF NOT EXISTS ordem VARCHAR(30), ADD COLUMN IF NOT EXISTS subordem VARCHAR(30),
  ADD COLUMN IF NOT EXISTS tipo VARCHAR(10), ADD COLUMN IF NOT EXISTS descricao VARCHAR(255), ADD COLUMN IF NOT EXISTS tipo_instalacao INT NULL,
  ADD COLUMN IF NOT EXISTS data_acoc DATE NULL;
CREATE TABLE IF NOT EXISTS almox_matriz.saida (id INT AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE almox_matriz.saida ADD COLUMN IF NOT EXISTS data_requisicao DATE, ADD COLUMN IF NOT EXISTS data_saida DATE NULL,
  ADD COLUMN IF NOT EXISTS data_cancelamento DATE NULL, ADD COLUMN IF NOT EXISTS id_usuario_rm INT, ADD COLUMN IF NOT EXISTS almox VARCHAR(5),
  ADD COLUMN IF NOT EXISTS id_ordem INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS ordem VARCHAR(30), ADD COLUMN IF NOT EXISTS subordem VARCHAR(30),
  ADD COLUMN IF NOT EXISTS tipo_ordem VARCHAR(10), ADD COLUMN IF NOT EXISTS id_natureza INT, ADD COLUMN IF NOT EXISTS natureza VARCHAR(50),
  ADD COLUMN IF NOT EXISTS conta_deb VARCHAR(30), ADD COLUMN IF NOT EXISTS conta_cred VARCHAR(30), ADD COLUMN IF NOT EXISTS beneficiado VARCHAR(150),
  ADD COLUMN IF NOT EXISTS descricao VARCHAR(255), ADD COLUMN IF NOT EXISTS endereco VARCHAR(255), ADD COLUMN IF NOT EXISTS requisitante VARCHAR(100),
  ADD COLUMN IF NOT EXISTS recebedor VARCHAR(100), ADD COLUMN IF NOT EXISTS id_setor INT, ADD COLUMN IF NOT EXISTS id_centro_custo INT,
  ADD COLUMN IF NOT EXISTS id_regional INT, ADD COLUMN IF NOT EXISTS id_entrada INT NULL, ADD COLUMN IF NOT EXISTS id_laudo INT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS id_reparo INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS numero_circuito VARCHAR(50), ADD COLUMN IF NOT EXISTS chave VARCHAR(50),
  ADD COLUMN IF NOT EXISTS posto_transformador VARCHAR(50), ADD COLUMN IF NOT EXISTS numero_ligacao VARCHAR(50), ADD COLUMN IF NOT EXISTS data_orcamento DATE NULL,
  ADD COLUMN IF NOT EXISTS tipo_orcamento VARCHAR(10);
CREATE TABLE IF NOT EXISTS almox_matriz.saida_det (id INT AUTO_INCREMENT PRIMARY KEY, id_saida INT NOT NULL, id_material INT NOT NULL);
CREATE TABLE IF NOT EXISTS almox_matriz.saida_ponto (id_saida INT NOT NULL, ponto INT NOT NULL);
ALTER TABLE almox_matriz.saida_det ADD COLUMN IF NOT EXISTS descricao VARCHAR(255), ADD COLUMN IF NOT EXISTS unidade VARCHAR(10),
  ADD COLUMN IF NOT EXISTS quantidade_requisitada DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS quantidade_saida DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS quantidade_devolvida DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS valor_unitario DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS valor_total DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS uc INT NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS almox_matriz.material_transito (id_trans INT AUTO_INCREMENT PRIMARY KEY, id INT NOT NULL);
ALTER TABLE almox_matriz.material_transito ADD COLUMN IF NOT EXISTS id_sub INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS almox VARCHAR(5),
  ADD COLUMN IF NOT EXISTS preco_medio DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS saldo_fisico DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS saldo_financeiro DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS id_docto_saida INT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS id_docto_entrada INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS id_docto_reparo INT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS id_laudo INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS regional INT, ADD COLUMN IF NOT EXISTS data_saida DATE NULL,
  ADD COLUMN IF NOT EXISTS data_retorno DATE NULL, ADD COLUMN IF NOT EXISTS data_reparo DATE NULL;
-- the three transfers (frmTransferenciaEntreAlmox, frmTransferenciaEntreSaldos, frmTransferenciaParaSucata) and their reports
CREATE TABLE IF NOT EXISTS almox_matriz.transf_almox (id INT AUTO_INCREMENT PRIMARY KEY, data DATE, data_transferencia DATE NULL, id_origem INT,
  descr_origem VARCHAR(255), almox_origem VARCHAR(5), quantidade_origem DOUBLE NOT NULL DEFAULT 0, preco_medio_origem DOUBLE NOT NULL DEFAULT 0,
  nova_quantidade_origem DOUBLE NOT NULL DEFAULT 0, quantidade_transferida DOUBLE NOT NULL DEFAULT 0, id_destino INT, descr_destino VARCHAR(255),
  almox_destino VARCHAR(5), quantidade_destino DOUBLE NOT NULL DEFAULT 0, preco_medio_destino DOUBLE NOT NULL DEFAULT 0,
  novo_preco_medio DOUBLE NOT NULL DEFAULT 0, preco_medio_agregado DOUBLE NOT NULL DEFAULT 0, nova_quantidade_destino DOUBLE NOT NULL DEFAULT 0,
  saldo_financeiro_origem DOUBLE NOT NULL DEFAULT 0, novo_saldo_financeiro_origem DOUBLE NOT NULL DEFAULT 0,
  saldo_financeiro_destino DOUBLE NOT NULL DEFAULT 0, novo_saldo_financeiro_destino DOUBLE NOT NULL DEFAULT 0, id_natureza INT,
  conta_deb VARCHAR(30), conta_cred VARCHAR(30), regional INT, autorizado VARCHAR(100), motivo VARCHAR(255));
CREATE TABLE IF NOT EXISTS almox_matriz.transf_saldo (id INT AUTO_INCREMENT PRIMARY KEY, data DATE, data_transferencia DATE NULL, id_origem INT,
  descr_origem VARCHAR(255), almox_origem VARCHAR(5), quantidade_origem DOUBLE NOT NULL DEFAULT 0, preco_medio_origem DOUBLE NOT NULL DEFAULT 0,
  nova_quantidade_origem DOUBLE NOT NULL DEFAULT 0, quantidade_transferida DOUBLE NOT NULL DEFAULT 0, id_destino INT, descr_destino VARCHAR(255),
  almox_destino VARCHAR(5), quantidade_destino DOUBLE NOT NULL DEFAULT 0, preco_medio_destino DOUBLE NOT NULL DEFAULT 0,
  novo_preco_medio DOUBLE NOT NULL DEFAULT 0, preco_medio_agregado DOUBLE NOT NULL DEFAULT 0, nova_quantidade_destino DOUBLE NOT NULL DEFAULT 0,
  regional INT, autorizado VARCHAR(100), motivo VARCHAR(255));
CREATE TABLE IF NOT EXISTS almox_matriz.transf_sucata (id INT AUTO_INCREMENT PRIMARY KEY, data DATE, data_transferencia DATE NULL, id_origem INT,
  descr_origem VARCHAR(255), almox_origem VARCHAR(5), unidade_origem VARCHAR(10), quantidade_origem DOUBLE NOT NULL DEFAULT 0,
  preco_medio_origem DOUBLE NOT NULL DEFAULT 0, nova_quantidade_origem DOUBLE NOT NULL DEFAULT 0, quantidade_transferida DOUBLE NOT NULL DEFAULT 0,
  id_destino INT, descr_destino VARCHAR(255), almox_destino VARCHAR(5), unidade_destino VARCHAR(10), quantidade_destino DOUBLE NOT NULL DEFAULT 0,
  preco_medio_destino DOUBLE NOT NULL DEFAULT 0, novo_preco_medio DOUBLE NOT NULL DEFAULT 0, preco_medio_agregado DOUBLE NOT NULL DEFAULT 0,
  nova_quantidade_destino DOUBLE NOT NULL DEFAULT 0, valor_transferido DOUBLE NOT NULL DEFAULT 0, valor_diferenca DOUBLE NOT NULL DEFAULT 0,
  id_natureza_transf INT, id_natureza_diferenca INT, regional INT, autorizado VARCHAR(100), motivo VARCHAR(255));
-- individual control of materials (frmEntradaControleIndividual)
CREATE TABLE IF NOT EXISTS almox_matriz.material_indiv (id INT AUTO_INCREMENT PRIMARY KEY, id_material INT, sequencia INT, id_docto INT, tipo_docto CHAR(1),
  natureza VARCHAR(50), id_marca INT NULL, descricao_marca VARCHAR(150), id_medicao INT NULL, numero_serie VARCHAR(50), numero_patrimonial VARCHAR(50), id_fabricante INT NULL, descricao_fabricante VARCHAR(150),
  modelo VARCHAR(100), ultima_leitura DOUBLE NOT NULL DEFAULT 0, digitos INT NULL, id_usuario INT, data_hora_usuario DATETIME);
CREATE TABLE IF NOT EXISTS almox_matriz.ordem_proc (id_docto INT NOT NULL, data_docto DATE NOT NULL, tipo VARCHAR(2) NOT NULL, regional INT NOT NULL);
CREATE TABLE IF NOT EXISTS almox_matriz.diario (id INT AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE almox_matriz.diario ADD COLUMN IF NOT EXISTS id_natureza INT, ADD COLUMN IF NOT EXISTS natureza VARCHAR(50),
  ADD COLUMN IF NOT EXISTS id_docto INT, ADD COLUMN IF NOT EXISTS data DATE, ADD COLUMN IF NOT EXISTS tipo VARCHAR(5),
  ADD COLUMN IF NOT EXISTS historico VARCHAR(255), ADD COLUMN IF NOT EXISTS valor DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS valor_integracao DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS almox VARCHAR(5),
  ADD COLUMN IF NOT EXISTS data_exportacao DATE NULL, ADD COLUMN IF NOT EXISTS conta_deb VARCHAR(30) NULL, ADD COLUMN IF NOT EXISTS conta_cred VARCHAR(30) NULL,
  ADD COLUMN IF NOT EXISTS conta_deb1 VARCHAR(30), ADD COLUMN IF NOT EXISTS conta_cred1 VARCHAR(30),
  ADD COLUMN IF NOT EXISTS conta_deb_imp VARCHAR(30), ADD COLUMN IF NOT EXISTS conta_cred_imp VARCHAR(30), ADD COLUMN IF NOT EXISTS valor_imp DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS conta_deb_transp VARCHAR(30), ADD COLUMN IF NOT EXISTS conta_cred_transp VARCHAR(30), ADD COLUMN IF NOT EXISTS valor_transp DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS conta_deb_imp_transp VARCHAR(30), ADD COLUMN IF NOT EXISTS conta_cred_imp_transp VARCHAR(30), ADD COLUMN IF NOT EXISTS valor_imp_transp DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS conta_deb_icms VARCHAR(30), ADD COLUMN IF NOT EXISTS conta_cred_icms VARCHAR(30), ADD COLUMN IF NOT EXISTS valor_icms DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS conta_deb_ipi VARCHAR(30), ADD COLUMN IF NOT EXISTS conta_cred_ipi VARCHAR(30), ADD COLUMN IF NOT EXISTS valor_ipi DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS id_ordem INT, ADD COLUMN IF NOT EXISTS ordem VARCHAR(30), ADD COLUMN IF NOT EXISTS subordem VARCHAR(30),
  ADD COLUMN IF NOT EXISTS tipo_ordem VARCHAR(10), ADD COLUMN IF NOT EXISTS regional INT;
-- apportionments of the ODD (undone by frmFechamentoDiarioVoltarDia)
CREATE TABLE IF NOT EXISTS almox_matriz.rateio_odd (id INT AUTO_INCREMENT PRIMARY KEY, data_inicial DATE, conta_deb VARCHAR(30), conta_cred VARCHAR(30));
CREATE TABLE IF NOT EXISTS almox_matriz.rateio_odd_det (id INT NOT NULL);
ALTER TABLE almox_matriz.fechamento_diario ADD COLUMN IF NOT EXISTS data_fechada DATE NULL, ADD COLUMN IF NOT EXISTS almox VARCHAR(5) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS saldo DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS conta VARCHAR(30), ADD COLUMN IF NOT EXISTS saldo_anterior DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS debito DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS credito DOUBLE NOT NULL DEFAULT 0;
-- report work tables (Relatórios > Consumo de Materiais, > Somatório por Período)
CREATE TABLE IF NOT EXISTS almox_matriz.tmp_rel_matconsumido (id_usuario INT NOT NULL, id_material_origem INT, descr_material_origem VARCHAR(255),
  total_origem DOUBLE NOT NULL DEFAULT 0, id_material_destino INT, descr_material_destino VARCHAR(255), total_destino DOUBLE NOT NULL DEFAULT 0,
  ordem VARCHAR(30), subordem VARCHAR(30), tipo CHAR(1), anomes INT);
CREATE TABLE IF NOT EXISTS almox_matriz.tmp_rel_matconsumido_det (id INT AUTO_INCREMENT PRIMARY KEY, id_usuario INT NOT NULL, id_material INT, descricao VARCHAR(255),
  quantidade_desativacao DOUBLE NOT NULL DEFAULT 0, quantidade_sucata DOUBLE NOT NULL DEFAULT 0, quantidade_saida DOUBLE NOT NULL DEFAULT 0,
  subordem VARCHAR(30), anomes INT);
CREATE TABLE IF NOT EXISTS almox_matriz.relatorio_somatorio_periodo (id INT AUTO_INCREMENT PRIMARY KEY, computador VARCHAR(100), almox VARCHAR(5),
  regional INT, saldo_anterior DOUBLE NOT NULL DEFAULT 0, entradas DOUBLE NOT NULL DEFAULT 0, entradas_transf DOUBLE NOT NULL DEFAULT 0,
  rateio DOUBLE NOT NULL DEFAULT 0, saidas DOUBLE NOT NULL DEFAULT 0, saidas_transf DOUBLE NOT NULL DEFAULT 0, saldo_atual DOUBLE NOT NULL DEFAULT 0,
  diferenca DOUBLE NOT NULL DEFAULT 0);
ALTER TABLE almox_matriz.rateio_odd ADD COLUMN IF NOT EXISTS data_inicial DATE, ADD COLUMN IF NOT EXISTS data_final DATE, ADD COLUMN IF NOT EXISTS data DATE,
  ADD COLUMN IF NOT EXISTS almox VARCHAR(5), ADD COLUMN IF NOT EXISTS valor DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS conta_deb VARCHAR(30),
  ADD COLUMN IF NOT EXISTS conta_cred VARCHAR(30), ADD COLUMN IF NOT EXISTS historico VARCHAR(255), ADD COLUMN IF NOT EXISTS regional INT, ADD COLUMN IF NOT EXISTS id_usuario INT;
ALTER TABLE almox_matriz.rateio_odd_det ADD COLUMN IF NOT EXISTS id_ordem INT, ADD COLUMN IF NOT EXISTS ordem VARCHAR(30), ADD COLUMN IF NOT EXISTS subordem VARCHAR(30),
  ADD COLUMN IF NOT EXISTS valor_base DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS percentual DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS valor DOUBLE NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS almox_matriz.reparo (id INT AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE almox_matriz.reparo ADD COLUMN IF NOT EXISTS id_saida INT, ADD COLUMN IF NOT EXISTS observacao VARCHAR(255),
  ADD COLUMN IF NOT EXISTS id_empresa INT NULL, ADD COLUMN IF NOT EXISTS descricao_empresa VARCHAR(150), ADD COLUMN IF NOT EXISTS responsavel VARCHAR(100),
  ADD COLUMN IF NOT EXISTS id_setor INT, ADD COLUMN IF NOT EXISTS descricao_setor VARCHAR(100), ADD COLUMN IF NOT EXISTS id_centro_custo INT,
  ADD COLUMN IF NOT EXISTS descricao_centro_custo VARCHAR(100), ADD COLUMN IF NOT EXISTS id_veiculo INT NULL, ADD COLUMN IF NOT EXISTS descricao_veiculo VARCHAR(150),
  ADD COLUMN IF NOT EXISTS id_colaborador INT NULL, ADD COLUMN IF NOT EXISTS nome_colaborador VARCHAR(150), ADD COLUMN IF NOT EXISTS id_laudo INT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS data_laudo DATE NULL, ADD COLUMN IF NOT EXISTS descricao_laudo VARCHAR(255), ADD COLUMN IF NOT EXISTS id_ordem INT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ordem VARCHAR(30), ADD COLUMN IF NOT EXISTS subordem VARCHAR(30), ADD COLUMN IF NOT EXISTS ti VARCHAR(30),
  ADD COLUMN IF NOT EXISTS regional INT, ADD COLUMN IF NOT EXISTS id_usuario INT, ADD COLUMN IF NOT EXISTS nome_usuario VARCHAR(100),
  ADD COLUMN IF NOT EXISTS data_usuario DATETIME NULL;
CREATE TABLE IF NOT EXISTS almox_matriz.reparo_det (id INT AUTO_INCREMENT PRIMARY KEY, id_reparo INT NOT NULL);
ALTER TABLE almox_matriz.reparo_det ADD COLUMN IF NOT EXISTS id_sub INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS id_material INT,
  ADD COLUMN IF NOT EXISTS descricao_material VARCHAR(255), ADD COLUMN IF NOT EXISTS unidade VARCHAR(10),
  ADD COLUMN IF NOT EXISTS valor_unitario DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS valor_total DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS valor_reparo DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS quantidade_laudo DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS quantidade_saida DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS quantidade_retornada DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS id_entrada INT NULL, ADD COLUMN IF NOT EXISTS num_patrimonial VARCHAR(50), ADD COLUMN IF NOT EXISTS identificacao VARCHAR(100),
  ADD COLUMN IF NOT EXISTS forma_imobil CHAR(1), ADD COLUMN IF NOT EXISTS ti VARCHAR(30),
  ADD COLUMN IF NOT EXISTS id_tipo_uc INT NULL, ADD COLUMN IF NOT EXISTS descricao_tipo_uc VARCHAR(150),
  ADD COLUMN IF NOT EXISTS id_tipo_bem INT NULL, ADD COLUMN IF NOT EXISTS descricao_tipo_bem VARCHAR(150),
  ADD COLUMN IF NOT EXISTS id_a2 INT NULL, ADD COLUMN IF NOT EXISTS descricao_a2 VARCHAR(150), ADD COLUMN IF NOT EXISTS id_a3 INT NULL,
  ADD COLUMN IF NOT EXISTS descricao_a3 VARCHAR(150), ADD COLUMN IF NOT EXISTS id_a4 INT NULL, ADD COLUMN IF NOT EXISTS descricao_a4 VARCHAR(150),
  ADD COLUMN IF NOT EXISTS id_a5 INT NULL, ADD COLUMN IF NOT EXISTS descricao_a5 VARCHAR(150), ADD COLUMN IF NOT EXISTS id_a6 INT NULL,
  ADD COLUMN IF NOT EXISTS descricao_a6 VARCHAR(150),
  ADD COLUMN IF NOT EXISTS id_material_sucata INT NULL, ADD COLUMN IF NOT EXISTS descricao_material_sucata VARCHAR(255), ADD COLUMN IF NOT EXISTS unidade_sucata VARCHAR(10),
  ADD COLUMN IF NOT EXISTS quantidade_sucata DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS valor_unitario_sucata DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS valor_total_sucata DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS almox_destino VARCHAR(5), ADD COLUMN IF NOT EXISTS data_entrada DATE NULL,
  ADD COLUMN IF NOT EXISTS numero_nf VARCHAR(20), ADD COLUMN IF NOT EXISTS serie_nf VARCHAR(10), ADD COLUMN IF NOT EXISTS data_nf DATE NULL, ADD COLUMN IF NOT EXISTS cfop INT NULL,
  ADD COLUMN IF NOT EXISTS id_usuario_entrada INT NULL, ADD COLUMN IF NOT EXISTS data_hora_entrada DATETIME NULL;
CREATE TABLE IF NOT EXISTS almox_matriz.custo_reparo (id INT AUTO_INCREMENT PRIMARY KEY, id_reparo INT, id_material INT,
  id_material_sub INT NOT NULL DEFAULT 0, custo_reparo DOUBLE NOT NULL DEFAULT 0, conta_debito VARCHAR(30), conta_credito VARCHAR(30), data_nf DATE NULL);

CREATE TABLE IF NOT EXISTS almox_matriz.tipo_custo_reparo (id INT AUTO_INCREMENT PRIMARY KEY, descricao VARCHAR(100));
ALTER TABLE almox_matriz.custo_reparo ADD COLUMN IF NOT EXISTS id_reparo INT, ADD COLUMN IF NOT EXISTS id_material INT,
  ADD COLUMN IF NOT EXISTS id_material_sub INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS id_tipo_custo INT, ADD COLUMN IF NOT EXISTS custo_reparo DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS conta_debito VARCHAR(30), ADD COLUMN IF NOT EXISTS conta_credito VARCHAR(30), ADD COLUMN IF NOT EXISTS numero_nf VARCHAR(20),
  ADD COLUMN IF NOT EXISTS data_nf DATE NULL, ADD COLUMN IF NOT EXISTS data DATE NULL, ADD COLUMN IF NOT EXISTS id_usuario INT;
-- entry forms (frmEntrada, frmEntradaDRM, FrmEntradaCombustivel, FrmEntradaNFe, frmEntradaNFServicos, FrmEditorFiscalDRM)
-- Each table is created with its key, then the columns these screens read and write are added if missing.
CREATE TABLE IF NOT EXISTS almox_matriz.`entrada` (id INT NOT NULL PRIMARY KEY);
ALTER TABLE almox_matriz.`entrada` ADD COLUMN IF NOT EXISTS `data_drm` DATE, ADD COLUMN IF NOT EXISTS `data_entrada` DATE, ADD COLUMN IF NOT EXISTS `data_cancelamento` DATE, ADD COLUMN IF NOT EXISTS `data_nf` DATE, ADD COLUMN IF NOT EXISTS `id_usuario_drm` INT, ADD COLUMN IF NOT EXISTS `id_usuario_entrada` INT, ADD COLUMN IF NOT EXISTS `almox` VARCHAR(10), ADD COLUMN IF NOT EXISTS `id_natureza` INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `natureza` VARCHAR(50), ADD COLUMN IF NOT EXISTS `conta_deb` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_cred` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_deb_fornec` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_cred_fornec` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_deb_difal` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_cred_difal` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_deb_imp` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_cred_imp` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_deb_transp` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_cred_transp` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_deb_fecp` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_cred_fecp` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_deb_ipi` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_cred_ipi` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_deb_icms` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_cred_icms` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_deb_transp_icms` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_cred_transp_icms` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_deb_transp_difal` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_cred_transp_difal` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_deb_transp_fecp` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_cred_transp_fecp` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_deb_imp_transp` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_cred_imp_transp` VARCHAR(30), ADD COLUMN IF NOT EXISTS `contab_manual` VARCHAR(1), ADD COLUMN IF NOT EXISTS `id_ordem` INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `ordem` VARCHAR(20), ADD COLUMN IF NOT EXISTS `subordem` VARCHAR(20), ADD COLUMN IF NOT EXISTS `tipo_ordem` VARCHAR(10), ADD COLUMN IF NOT EXISTS `regional` INT, ADD COLUMN IF NOT EXISTS `numero_nf` VARCHAR(20), ADD COLUMN IF NOT EXISTS `serie_nf` VARCHAR(10), ADD COLUMN IF NOT EXISTS `chave_eletronica_nf` VARCHAR(44), ADD COLUMN IF NOT EXISTS `id_fornecedor` INT, ADD COLUMN IF NOT EXISTS `nome_fornecedor` VARCHAR(150), ADD COLUMN IF NOT EXISTS `cfop` INT, ADD COLUMN IF NOT EXISTS `valor_nf` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_total_financeiro` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `desconto` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_transp` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_destino` DECIMAL(15,4), ADD COLUMN IF NOT EXISTS `valor_frete` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_imp` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_isentas` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_outras` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `base_icms` DECIMAL(15,4), ADD COLUMN IF NOT EXISTS `valor_icms` DECIMAL(15,4), ADD COLUMN IF NOT EXISTS `aliquota_icms` DECIMAL(15,4), ADD COLUMN IF NOT EXISTS `base_icms_dif` DECIMAL(15,4), ADD COLUMN IF NOT EXISTS `valor_icms_dif` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `aliquota_icms_dif` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_icms_substituicao` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `vlr_fecp` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_custo_odc` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_homem_hora_fabricacao` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `historico_nf` TEXT, ADD COLUMN IF NOT EXISTS `id_tipo_nota` VARCHAR(5), ADD COLUMN IF NOT EXISTS `descr_nota` VARCHAR(100), ADD COLUMN IF NOT EXISTS `codigo_centro_custo` INT, ADD COLUMN IF NOT EXISTS `flag_cancelar_nf` TINYINT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `obs` TEXT, ADD COLUMN IF NOT EXISTS `ciap` TINYINT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `simples_nacional` TINYINT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `apenas_transporte` TINYINT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `id_origem` INT, ADD COLUMN IF NOT EXISTS `descr_origem` VARCHAR(100), ADD COLUMN IF NOT EXISTS `id_destino` INT, ADD COLUMN IF NOT EXISTS `descr_destino` VARCHAR(100), ADD COLUMN IF NOT EXISTS `id_odc_vida` VARCHAR(255), ADD COLUMN IF NOT EXISTS `item_imobilizado` TINYINT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `espelhoODI` VARCHAR(20), ADD COLUMN IF NOT EXISTS `chk_info_manual` INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `id_saida` INT, ADD COLUMN IF NOT EXISTS `id_laudo` INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `id_pcm` INT, ADD COLUMN IF NOT EXISTS `id_setor` INT, ADD COLUMN IF NOT EXISTS `id_centrocusto` INT, ADD COLUMN IF NOT EXISTS `id_reparo` INT;
ALTER TABLE almox_matriz.`entrada` ADD COLUMN IF NOT EXISTS `contrato` VARCHAR(30), ADD COLUMN IF NOT EXISTS `id_contrato` INT NULL;
CREATE TABLE IF NOT EXISTS almox_matriz.`entrada_det` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE almox_matriz.`entrada_det` ADD COLUMN IF NOT EXISTS `id_entrada` INT NOT NULL, ADD COLUMN IF NOT EXISTS `id_material` INT NOT NULL, ADD COLUMN IF NOT EXISTS `descricao` VARCHAR(255), ADD COLUMN IF NOT EXISTS `unidade` VARCHAR(10), ADD COLUMN IF NOT EXISTS `quantidade` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_unitario` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_total` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_efetivo` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_total_semimposto` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_reparo` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `desconto_item` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `ipi` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `aliq_IPI` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `AliqDifal` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `ValorDifal` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `AliqFECP` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `ValorFECP` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `aliqICMS_ST` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `ValorICMSSubst` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `aliquota_icms` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `icms` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `parcela_icms` INT, ADD COLUMN IF NOT EXISTS `valor_isentas` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_outras` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_base_pis_cofins` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `aliq_pis` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `aliq_cofins` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_pis` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_cofins` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `cst_icms` VARCHAR(5), ADD COLUMN IF NOT EXISTS `ncm_material` VARCHAR(10), ADD COLUMN IF NOT EXISTS `cfop` INT, ADD COLUMN IF NOT EXISTS `base_difal` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `base_fecp` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `base_icms_subst` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `base_icms` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `nao_contabilizar_icms` TINYINT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `aliquota_icms_dif` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_icms_dif` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `saldo_fisico_anterior` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `preco_medio_anterior` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `saldo_financeiro_anterior` DECIMAL(15,4) NOT NULL DEFAULT 0;
ALTER TABLE almox_matriz.`entrada_det` ADD COLUMN IF NOT EXISTS `ipi_base_calc_icms` TINYINT NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS almox_matriz.`entrada_det_nf` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE almox_matriz.`entrada_det_nf` ADD COLUMN IF NOT EXISTS `id_entrada` INT NOT NULL, ADD COLUMN IF NOT EXISTS `numero_nf` VARCHAR(30), ADD COLUMN IF NOT EXISTS `data_vencimento` DATE, ADD COLUMN IF NOT EXISTS `valor` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `tipo` VARCHAR(1);
CREATE TABLE IF NOT EXISTS almox_matriz.`entrada_det_transp` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE almox_matriz.`entrada_det_transp` ADD COLUMN IF NOT EXISTS `id_entrada` INT NOT NULL, ADD COLUMN IF NOT EXISTS `id_transportador` INT, ADD COLUMN IF NOT EXISTS `nome` VARCHAR(150), ADD COLUMN IF NOT EXISTS `nr_conhecimento` VARCHAR(20), ADD COLUMN IF NOT EXISTS `serie_transp` VARCHAR(10), ADD COLUMN IF NOT EXISTS `chave_eletronica_transp` VARCHAR(44), ADD COLUMN IF NOT EXISTS `cfop` VARCHAR(10), ADD COLUMN IF NOT EXISTS `cst` VARCHAR(5), ADD COLUMN IF NOT EXISTS `modalidade` VARCHAR(3), ADD COLUMN IF NOT EXISTS `id_tipo_nota` VARCHAR(5), ADD COLUMN IF NOT EXISTS `descr_nota` VARCHAR(100), ADD COLUMN IF NOT EXISTS `data_nf` DATE, ADD COLUMN IF NOT EXISTS `simples_nacional` TINYINT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_frete` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valorDif` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `fecp` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valoricms` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `icmsSubst` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_isentas` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_outras` DECIMAL(15,4) NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS almox_matriz.`entrada_det_transp_venc` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE almox_matriz.`entrada_det_transp_venc` ADD COLUMN IF NOT EXISTS `id_entrada` INT NOT NULL, ADD COLUMN IF NOT EXISTS `numero_nf` VARCHAR(30), ADD COLUMN IF NOT EXISTS `data_vencimento` DATE, ADD COLUMN IF NOT EXISTS `valor` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `fornecedor` INT NULL;
CREATE TABLE IF NOT EXISTS almox_matriz.`entrada_det_custo` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE almox_matriz.`entrada_det_custo` ADD COLUMN IF NOT EXISTS `id_entrada` INT NOT NULL, ADD COLUMN IF NOT EXISTS `id_custo` INT, ADD COLUMN IF NOT EXISTS `descricao_custo` VARCHAR(100), ADD COLUMN IF NOT EXISTS `sinal` VARCHAR(1), ADD COLUMN IF NOT EXISTS `tipo_custo` VARCHAR(20), ADD COLUMN IF NOT EXISTS `data` DATE, ADD COLUMN IF NOT EXISTS `Conta_Debito` VARCHAR(30), ADD COLUMN IF NOT EXISTS `Conta_Credito` VARCHAR(30), ADD COLUMN IF NOT EXISTS `operacao_isento` VARCHAR(5), ADD COLUMN IF NOT EXISTS `valor` DECIMAL(15,4) NOT NULL DEFAULT 0;
-- frmEntradaDRM: history of a DRM's inutilização (Inutilizar, Hist. Inut.); ODC cost and the energy/communication codes it looks up
CREATE TABLE IF NOT EXISTS almox_matriz.`entrada_inutilizacao` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_entrada INT NOT NULL, data DATETIME, id_usuario INT, login_usuario VARCHAR(50));
CREATE TABLE IF NOT EXISTS almox_matriz.`custo_odc` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, data DATE, ordem VARCHAR(30), subordem VARCHAR(30), descr_ordem VARCHAR(255),
  valor_total DECIMAL(15,4) NOT NULL DEFAULT 0);
CREATE TABLE IF NOT EXISTS almox_matriz.`entrada_servicos` (id INT NOT NULL PRIMARY KEY);
ALTER TABLE almox_matriz.`entrada_servicos` ADD COLUMN IF NOT EXISTS `documento` VARCHAR(30), ADD COLUMN IF NOT EXISTS `id_historico` INT, ADD COLUMN IF NOT EXISTS `descricao_historico` VARCHAR(255), ADD COLUMN IF NOT EXISTS `complemento_historico` VARCHAR(255), ADD COLUMN IF NOT EXISTS `data_lancamento` DATE, ADD COLUMN IF NOT EXISTS `id_fornecedor` INT, ADD COLUMN IF NOT EXISTS `ciap` VARCHAR(1), ADD COLUMN IF NOT EXISTS `codigo_servico` INT, ADD COLUMN IF NOT EXISTS `somente_fiscal` VARCHAR(1), ADD COLUMN IF NOT EXISTS `somente_darf` TINYINT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `contas_manual` VARCHAR(1), ADD COLUMN IF NOT EXISTS `numero_nf` VARCHAR(20), ADD COLUMN IF NOT EXISTS `serie_nf` VARCHAR(10), ADD COLUMN IF NOT EXISTS `chave_eletronica_nf` VARCHAR(44), ADD COLUMN IF NOT EXISTS `data_nf` DATE, ADD COLUMN IF NOT EXISTS `id_origem` INT, ADD COLUMN IF NOT EXISTS `descr_origem` VARCHAR(100), ADD COLUMN IF NOT EXISTS `id_destino` INT, ADD COLUMN IF NOT EXISTS `descr_destino` VARCHAR(100), ADD COLUMN IF NOT EXISTS `cst` VARCHAR(5), ADD COLUMN IF NOT EXISTS `codigo_centro_custo` INT, ADD COLUMN IF NOT EXISTS `flag_cancelar_nf` TINYINT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `observacao` TEXT, ADD COLUMN IF NOT EXISTS `cfop` INT, ADD COLUMN IF NOT EXISTS `valor_icms_substituicao` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `desconto` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `id_contrato` INT, ADD COLUMN IF NOT EXISTS `item_imobilizado` TINYINT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `espelhoODI` VARCHAR(20), ADD COLUMN IF NOT EXISTS `espelhoODD` VARCHAR(20), ADD COLUMN IF NOT EXISTS `retorno_odi_vida` VARCHAR(255), ADD COLUMN IF NOT EXISTS `retorno_odd_vida` VARCHAR(255), ADD COLUMN IF NOT EXISTS `aliquota_icms_dif` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_icms_dif` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `base_icms_dif` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `historico_nf` TEXT, ADD COLUMN IF NOT EXISTS `conta_fornec` VARCHAR(30), ADD COLUMN IF NOT EXISTS `base_pis_cofins` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `aliquota_pis` DECIMAL(15,4), ADD COLUMN IF NOT EXISTS `valor_pis` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `aliquota_cofins` DECIMAL(15,4), ADD COLUMN IF NOT EXISTS `valor_cofins` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `qtde_forn_energia` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `vlr_forn_comunicacao` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `id_grupo_tensao` INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `descr_grupo_tensao` VARCHAR(100), ADD COLUMN IF NOT EXISTS `id_classe_consumo` INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `descr_classe_consumo` VARCHAR(100), ADD COLUMN IF NOT EXISTS `descr_tipo_ligacao` VARCHAR(100), ADD COLUMN IF NOT EXISTS `id_classe_comunicacao` INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `descr_classe_comunicacao` VARCHAR(100), ADD COLUMN IF NOT EXISTS `id_tipo_assinante` INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `descr_tipo_assinante` VARCHAR(100), ADD COLUMN IF NOT EXISTS `id_tipo_nota` VARCHAR(5), ADD COLUMN IF NOT EXISTS `descr_nota` VARCHAR(100), ADD COLUMN IF NOT EXISTS `valor_nf` DECIMAL(15,4), ADD COLUMN IF NOT EXISTS `valor_outras` DECIMAL(15,4), ADD COLUMN IF NOT EXISTS `valor_isentas` DECIMAL(15,4), ADD COLUMN IF NOT EXISTS `data_exportacao` DATETIME, ADD COLUMN IF NOT EXISTS `conta_credito` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_debito` VARCHAR(30),
  ADD COLUMN IF NOT EXISTS `contrato` VARCHAR(30), ADD COLUMN IF NOT EXISTS `nome_fornecedor` VARCHAR(150), ADD COLUMN IF NOT EXISTS `id_usuario` INT, ADD COLUMN IF NOT EXISTS `nome_usuario` VARCHAR(100),
  ADD COLUMN IF NOT EXISTS `data_hora_usuario` DATETIME, ADD COLUMN IF NOT EXISTS `id_tipo_ligacao` INT NULL, ADD COLUMN IF NOT EXISTS `regional` INT;
-- accounting rules (Cadastros > Contabilização de Serviços) and the accounts of the entries (frmEntrada, frmEntradaNFServicos, FrmContabilManual)
CREATE TABLE IF NOT EXISTS almox_matriz.`contabilizacao` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, almox VARCHAR(10), id_natureza INT NOT NULL DEFAULT 0, natureza VARCHAR(50),
  credito VARCHAR(30), debito VARCHAR(30), historico VARCHAR(255), id_custo INT, desc_custo VARCHAR(100), fornecedor_conta CHAR(1), id_usuario INT, data_hora_usuario DATETIME);
CREATE TABLE IF NOT EXISTS almox_matriz.contabilizacao_item (id INT AUTO_INCREMENT PRIMARY KEY, id_contabilizacao INT NOT NULL, conta VARCHAR(30), tipo CHAR(1));
CREATE TABLE IF NOT EXISTS almox_matriz.contabilizacao_manual_debito (id INT AUTO_INCREMENT PRIMARY KEY, id_entrada INT NOT NULL, destino CHAR(1),
  conta VARCHAR(30), conta_credito VARCHAR(30), valor_debito DOUBLE NOT NULL DEFAULT 0);
CREATE TABLE IF NOT EXISTS almox_matriz.entrada_servico_contas (id INT AUTO_INCREMENT PRIMARY KEY, id_entrada INT NOT NULL, tipo_conta CHAR(1),
  valor DOUBLE NOT NULL DEFAULT 0);
-- XML import settings (FrmEntradaNFe) and the states' IBGE codes (FrmEntradaNFe, FrmEntradaCombustivel)
CREATE TABLE IF NOT EXISTS almox_matriz.config_xml_drml (id INT AUTO_INCREMENT PRIMARY KEY, aliq_cofins DOUBLE NOT NULL DEFAULT 0,
  aliq_pis DOUBLE NOT NULL DEFAULT 0, id_material INT, cst_icms VARCHAR(5), descricao_cfop_dentro VARCHAR(10), descricao_cfop_fora VARCHAR(10),
  descricao_material VARCHAR(255), codigo_centro_custo INT);
CREATE TABLE IF NOT EXISTS almox_matriz.cod_uf_municipio (cod_uf INT NOT NULL, uf CHAR(2) NOT NULL);
-- frmEntradaNFServicos: what its save writes besides the columns above, the cost accounts per warehouse (contabilizacao), the CFOP search
ALTER TABLE almox_matriz.`entrada_servicos` ADD COLUMN IF NOT EXISTS `contrato` VARCHAR(30), ADD COLUMN IF NOT EXISTS `id_tipo_ligacao` INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `base_icms` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_icms` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `id_usuario` INT, ADD COLUMN IF NOT EXISTS `nome_usuario` VARCHAR(100), ADD COLUMN IF NOT EXISTS `data_hora_usuario` DATETIME, ADD COLUMN IF NOT EXISTS `regional` INT;
CREATE TABLE IF NOT EXISTS almox_matriz.`cfop` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, cfop VARCHAR(10), descricao VARCHAR(255));
CREATE TABLE IF NOT EXISTS almox_matriz.`diario` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE almox_matriz.`diario` ADD COLUMN IF NOT EXISTS `id_natureza` INT, ADD COLUMN IF NOT EXISTS `natureza` VARCHAR(50), ADD COLUMN IF NOT EXISTS `id_docto` INT, ADD COLUMN IF NOT EXISTS `data` DATE, ADD COLUMN IF NOT EXISTS `tipo` VARCHAR(5), ADD COLUMN IF NOT EXISTS `historico` VARCHAR(255), ADD COLUMN IF NOT EXISTS `valor` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_integracao` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `almox` VARCHAR(10), ADD COLUMN IF NOT EXISTS `conta_cred` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_deb` VARCHAR(30), ADD COLUMN IF NOT EXISTS `id_ordem` INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `tipo_ordem` VARCHAR(10), ADD COLUMN IF NOT EXISTS `ordem` VARCHAR(20), ADD COLUMN IF NOT EXISTS `subordem` VARCHAR(20), ADD COLUMN IF NOT EXISTS `conta_cred1` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_deb1` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_cred_imp` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_deb_imp` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_cred_transp` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_deb_transp` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_cred_imp_transp` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_deb_imp_transp` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_cred_ipi` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_deb_ipi` VARCHAR(30), ADD COLUMN IF NOT EXISTS `valor_ipi` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_imp` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_transp` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_imp_transp` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_icms` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `conta_cred_icms` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_deb_icms` VARCHAR(30), ADD COLUMN IF NOT EXISTS `regional` INT;
CREATE TABLE IF NOT EXISTS almox_matriz.`diario_compras` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE almox_matriz.`diario_compras` ADD COLUMN IF NOT EXISTS `id_docto` INT, ADD COLUMN IF NOT EXISTS `tipo` VARCHAR(5), ADD COLUMN IF NOT EXISTS `data` DATE, ADD COLUMN IF NOT EXISTS `id_natureza` INT, ADD COLUMN IF NOT EXISTS `natureza` VARCHAR(50), ADD COLUMN IF NOT EXISTS `almox` VARCHAR(10), ADD COLUMN IF NOT EXISTS `historico` VARCHAR(255), ADD COLUMN IF NOT EXISTS `id_ordem` INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `tipo_ordem` VARCHAR(10), ADD COLUMN IF NOT EXISTS `conta_debito_fornecedor` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_credito_fornecedor` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_debito_icms` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_credito_icms` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_debito_ipi` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_credito_ipi` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_debito_icms_st` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_credito_icms_st` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_debito_difal` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_credito_difal` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_debito_fecp` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_credito_fecp` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_debito_destino` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_credito_destino` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_debito_transporte` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_credito_transporte` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_debito_transporte_icms` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_credito_transporte_icms` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_debito_transporte_icms_st` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_credito_transporte_icms_st` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_debito_transporte_difal` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_credito_transporte_difal` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_debito_transporte_fecp` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_credito_transporte_fecp` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_debito_transporte_destino` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_credito_transporte_destino` VARCHAR(30), ADD COLUMN IF NOT EXISTS `valor_fornecedor` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_icms` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_ipi` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_icms_st` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_difal` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_fecp` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_destino` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_transporte` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_transporte_icms` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_transporte_icms_st` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_transporte_difal` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_transporte_fecp` DECIMAL(15,4) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `valor_transporte_destino` DECIMAL(15,4) NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS almox_matriz.`fornecedor` (id INT NOT NULL PRIMARY KEY);
ALTER TABLE almox_matriz.`fornecedor` ADD COLUMN IF NOT EXISTS `tipo` VARCHAR(5), ADD COLUMN IF NOT EXISTS `fornecedor` TINYINT NOT NULL DEFAULT 1, ADD COLUMN IF NOT EXISTS `cliente` TINYINT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `nome` VARCHAR(150), ADD COLUMN IF NOT EXISTS `cnpj` VARCHAR(20), ADD COLUMN IF NOT EXISTS `ie` VARCHAR(20), ADD COLUMN IF NOT EXISTS `endereco` VARCHAR(150), ADD COLUMN IF NOT EXISTS `numero` VARCHAR(10), ADD COLUMN IF NOT EXISTS `cep` VARCHAR(10), ADD COLUMN IF NOT EXISTS `complemento` VARCHAR(100), ADD COLUMN IF NOT EXISTS `bairro` VARCHAR(100), ADD COLUMN IF NOT EXISTS `id_municipio` VARCHAR(10), ADD COLUMN IF NOT EXISTS `municipio` VARCHAR(100), ADD COLUMN IF NOT EXISTS `uf` VARCHAR(2), ADD COLUMN IF NOT EXISTS `id_uf` INT, ADD COLUMN IF NOT EXISTS `data_cadastro` DATE, ADD COLUMN IF NOT EXISTS `sistema` VARCHAR(20), ADD COLUMN IF NOT EXISTS `ativo` TINYINT NOT NULL DEFAULT 1, ADD COLUMN IF NOT EXISTS `conta_ctb` VARCHAR(30), ADD COLUMN IF NOT EXISTS `cod_almox` VARCHAR(10), ADD COLUMN IF NOT EXISTS `nat_operacao_reinf4020` INT,
  ADD COLUMN IF NOT EXISTS `agencia` VARCHAR(20), ADD COLUMN IF NOT EXISTS `banco` VARCHAR(50), ADD COLUMN IF NOT EXISTS `conta` VARCHAR(30), ADD COLUMN IF NOT EXISTS `obs` TEXT;
CREATE TABLE IF NOT EXISTS almox_matriz.avaliacao_fornecedor (id INT AUTO_INCREMENT PRIMARY KEY, id_pcm INT, descricao_pcm VARCHAR(255),
  id_fornecedor INT, descricao_fornecedor VARCHAR(150), mes_ano VARCHAR(7), numero_nf VARCHAR(20), data_entrada DATE NULL, tipo_avaliacao CHAR(1),
  questao01 INT, questao02 INT, questao03 INT, questao04 INT, questao05 INT, questao06 INT, questao07 INT, questao08 INT, questao09 INT, questao10 INT,
  justificativa01 VARCHAR(255), justificativa02 VARCHAR(255), justificativa03 VARCHAR(255), justificativa04 VARCHAR(255), justificativa05 VARCHAR(255),
  justificativa06 VARCHAR(255), justificativa07 VARCHAR(255), justificativa08 VARCHAR(255), justificativa09 VARCHAR(255), justificativa10 VARCHAR(255),
  data_avaliacao DATE, assinatura VARCHAR(100), resultado VARCHAR(30), pontuacao DOUBLE NOT NULL DEFAULT 0, media DOUBLE NOT NULL DEFAULT 0,
  quantidadeValidas INT NOT NULL DEFAULT 0);
CREATE TABLE IF NOT EXISTS almox_matriz.avaliacao_fornecedor_ponto (id INT NOT NULL PRIMARY KEY, ruim INT, regular INT, bom INT, otimo INT,
  media_ruim DOUBLE NOT NULL DEFAULT 0, media_regular DOUBLE NOT NULL DEFAULT 0, media_bom DOUBLE NOT NULL DEFAULT 0);
-- FrmEditorFiscalDRM: the city search of origin and destination (strServidorCEP)
CREATE DATABASE IF NOT EXISTS cep_selteza CHARACTER SET utf8;
CREATE TABLE IF NOT EXISTS cep_selteza.`uf` (id INT NOT NULL PRIMARY KEY, sigla CHAR(2));
CREATE TABLE IF NOT EXISTS cep_selteza.`cidade` (id INT NOT NULL PRIMARY KEY, descricao VARCHAR(150), id_uf INT);
CREATE TABLE IF NOT EXISTS almox_matriz.`tipo_nota` (id INT NOT NULL PRIMARY KEY);
ALTER TABLE almox_matriz.`tipo_nota` ADD COLUMN IF NOT EXISTS `descricao` VARCHAR(100);
-- The note types whose ids 1-7 the key checks take for the models 65, 55, 57, 22, 66, 67, 62 (validaCamposChaveEletronica, montarChaveNF)
INSERT IGNORE INTO almox_matriz.`tipo_nota` (id, descricao) VALUES (1, 'NFC-e'), (2, 'NF-e'), (3, 'CT-e'), (4, 'NFST'), (5, 'NF3e'), (6, 'CT-e OS'), (7, 'NFCom');
CREATE TABLE IF NOT EXISTS almox_matriz.`almox` (id VARCHAR(10) NOT NULL PRIMARY KEY);
ALTER TABLE almox_matriz.`almox` ADD COLUMN IF NOT EXISTS `descricao` VARCHAR(100), ADD COLUMN IF NOT EXISTS `estocado` TINYINT NOT NULL DEFAULT 1, ADD COLUMN IF NOT EXISTS `suntra` TINYINT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `id_centro_custo` INT NULL;
CREATE TABLE IF NOT EXISTS almox_matriz.`natureza` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE almox_matriz.`natureza` ADD COLUMN IF NOT EXISTS `tipo` VARCHAR(50), ADD COLUMN IF NOT EXISTS `almox` VARCHAR(10), ADD COLUMN IF NOT EXISTS `movimento` VARCHAR(2), ADD COLUMN IF NOT EXISTS `regional` INT, ADD COLUMN IF NOT EXISTS `conta_deb` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_cred` VARCHAR(30), ADD COLUMN IF NOT EXISTS `descricao` VARCHAR(150), ADD COLUMN IF NOT EXISTS `preco_medio` INT NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS almox_matriz.`fechamento_competencia` (ano_mes INT NOT NULL PRIMARY KEY);
ALTER TABLE almox_matriz.`fechamento_competencia` ADD COLUMN IF NOT EXISTS `mes_ano` VARCHAR(7), ADD COLUMN IF NOT EXISTS `id_usuario` INT, ADD COLUMN IF NOT EXISTS `data_fechamento` DATE, ADD COLUMN IF NOT EXISTS `responsavel` VARCHAR(100);
CREATE TABLE IF NOT EXISTS almox_matriz.`codigo_servico` (id INT NOT NULL PRIMARY KEY);
ALTER TABLE almox_matriz.`codigo_servico` ADD COLUMN IF NOT EXISTS `codigo_servico` VARCHAR(20), ADD COLUMN IF NOT EXISTS `descricao` VARCHAR(255);
CREATE TABLE IF NOT EXISTS almox_matriz.`grupo_tensao` (id INT NOT NULL PRIMARY KEY, descricao VARCHAR(150));
CREATE TABLE IF NOT EXISTS almox_matriz.`classe_consumo` (id INT NOT NULL PRIMARY KEY, descricao VARCHAR(150));
CREATE TABLE IF NOT EXISTS almox_matriz.`classe_comunicacao` (id INT NOT NULL PRIMARY KEY, descricao VARCHAR(150));
CREATE TABLE IF NOT EXISTS almox_matriz.`tipo_assinante` (id INT NOT NULL PRIMARY KEY, descricao VARCHAR(150));
CREATE TABLE IF NOT EXISTS almox_matriz.`ordem` (id INT NOT NULL PRIMARY KEY);
ALTER TABLE almox_matriz.`ordem` ADD COLUMN IF NOT EXISTS `ordem` VARCHAR(20), ADD COLUMN IF NOT EXISTS `subordem` VARCHAR(20), ADD COLUMN IF NOT EXISTS `id_vida` INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `conta` VARCHAR(30), ADD COLUMN IF NOT EXISTS `tipo_instalacao` INT NULL;
ALTER TABLE almox_matriz.`ordem` ADD COLUMN IF NOT EXISTS `ordem` VARCHAR(20), ADD COLUMN IF NOT EXISTS `subordem` VARCHAR(20), ADD COLUMN IF NOT EXISTS `id_vida` INT NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS almox_matriz.programacao_material (id INT AUTO_INCREMENT PRIMARY KEY, id_ordem INT NOT NULL, ordem VARCHAR(30), subordem VARCHAR(30),
  ano_mes INT NOT NULL, id_material INT NOT NULL, descricao VARCHAR(255), unidade VARCHAR(10), quantidade DOUBLE NOT NULL DEFAULT 0, regional INT NOT NULL,
  id_usuario INT, UNIQUE KEY (id_ordem, ano_mes, id_material, regional));
ALTER TABLE almox_matriz.custo_odc ADD COLUMN IF NOT EXISTS data DATE, ADD COLUMN IF NOT EXISTS id_ordem INT, ADD COLUMN IF NOT EXISTS ordem VARCHAR(30),
  ADD COLUMN IF NOT EXISTS subordem VARCHAR(30), ADD COLUMN IF NOT EXISTS descr_ordem VARCHAR(255), ADD COLUMN IF NOT EXISTS valor_total DECIMAL(15,4) NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS almox_matriz.custo_odc_det (id INT AUTO_INCREMENT PRIMARY KEY, id_custo_odc INT NOT NULL, descricao VARCHAR(255), valor DOUBLE NOT NULL DEFAULT 0);
CREATE TABLE IF NOT EXISTS almox_matriz.`imposto` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE almox_matriz.`imposto` ADD COLUMN IF NOT EXISTS `descricao` VARCHAR(50), ADD COLUMN IF NOT EXISTS `conta` VARCHAR(30), ADD COLUMN IF NOT EXISTS `tipo` CHAR(1);

-- shared code (search dialog frmPesquisaSimples: the material search p6/p7/p8MatSimples)
CREATE TABLE IF NOT EXISTS almox_matriz.`material` (id INT NOT NULL PRIMARY KEY);
ALTER TABLE almox_matriz.`material` ADD COLUMN IF NOT EXISTS `descricao` VARCHAR(255), ADD COLUMN IF NOT EXISTS `unidade` VARCHAR(10), ADD COLUMN IF NOT EXISTS `descricao_localizacao` VARCHAR(100), ADD COLUMN IF NOT EXISTS `codigo_ncm` VARCHAR(10), ADD COLUMN IF NOT EXISTS `descricao_det` VARCHAR(255), ADD COLUMN IF NOT EXISTS `negocio` INT NULL;
ALTER TABLE almox_matriz.`material` ADD COLUMN IF NOT EXISTS `descricao` VARCHAR(255), ADD COLUMN IF NOT EXISTS `unidade` VARCHAR(10), ADD COLUMN IF NOT EXISTS `descricao_localizacao` VARCHAR(100), ADD COLUMN IF NOT EXISTS `descricao_det` VARCHAR(255),
  ADD COLUMN IF NOT EXISTS `negocio` INT NULL, ADD COLUMN IF NOT EXISTS `codigo_ncm` VARCHAR(8), ADD COLUMN IF NOT EXISTS `tipo_item` VARCHAR(2), ADD COLUMN IF NOT EXISTS `id_localizacao` INT NULL;
-- frmCadastroMaterial: its units, locations, and suppliers/transporters
CREATE TABLE IF NOT EXISTS almox_matriz.`unidade` (id VARCHAR(10) NOT NULL PRIMARY KEY, descricao VARCHAR(100));
CREATE TABLE IF NOT EXISTS almox_matriz.`localizacao` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, descricao VARCHAR(100));
CREATE TABLE IF NOT EXISTS almox_matriz.`material_fornecedor` (id_material INT NOT NULL, id_fornecedor INT NOT NULL, PRIMARY KEY (id_material, id_fornecedor));

-- other forms (accounting export, PCM and quotes, laudo, budget, requisition, projects, classification)
ALTER TABLE almox_matriz.`diario_compras` ADD COLUMN IF NOT EXISTS `data_exportacao` DATE NULL;
ALTER TABLE almox_matriz.`diario` ADD COLUMN IF NOT EXISTS `data_exportacao` DATE NULL;
ALTER TABLE almox_matriz.`material` ADD COLUMN IF NOT EXISTS `uc` TINYINT NOT NULL DEFAULT 0;
ALTER TABLE almox_matriz.`fornecedor` ADD COLUMN IF NOT EXISTS `id_contato` INT NULL, ADD COLUMN IF NOT EXISTS `telefone` VARCHAR(30), ADD COLUMN IF NOT EXISTS `fax` VARCHAR(30),
  ADD COLUMN IF NOT EXISTS `im` VARCHAR(20), ADD COLUMN IF NOT EXISTS `somente_poste` TINYINT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS `almox` VARCHAR(5),
  ADD COLUMN IF NOT EXISTS `conta_debito` VARCHAR(30), ADD COLUMN IF NOT EXISTS `conta_adiantamento` VARCHAR(30), ADD COLUMN IF NOT EXISTS `banco` VARCHAR(50),
  ADD COLUMN IF NOT EXISTS `agencia` VARCHAR(20), ADD COLUMN IF NOT EXISTS `conta` VARCHAR(30), ADD COLUMN IF NOT EXISTS `obs` TEXT;
CREATE TABLE IF NOT EXISTS almox_matriz.`fornecedor_contato` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, nome VARCHAR(100), email VARCHAR(150), email_alternativo VARCHAR(150),
  endereco VARCHAR(150), cidade VARCHAR(100), uf VARCHAR(2), cep VARCHAR(10), telefone VARCHAR(20), celular VARCHAR(20), fax VARCHAR(20));
CREATE TABLE IF NOT EXISTS almox_matriz.`enderecos_entrega_almox` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, nome VARCHAR(100), endereco_completo VARCHAR(255));
CREATE TABLE IF NOT EXISTS almox_matriz.`pcm` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_ordem INT NOT NULL DEFAULT 0, ordem VARCHAR(30), subordem VARCHAR(30),
  conta_deb VARCHAR(30), conta_cred VARCHAR(30), id_setor INT, id_centro_custo INT, origem_recursos VARCHAR(20), destino VARCHAR(255), almox VARCHAR(5),
  prazo_cotacao VARCHAR(100), id_usuario INT, descricao VARCHAR(255), id_saida INT NULL, descricao_saida VARCHAR(150), data DATE, data_requisicao DATE,
  valor_total DOUBLE NOT NULL DEFAULT 0, valor_extenso VARCHAR(255), valor_custo_odc DOUBLE NOT NULL DEFAULT 0, regional INT, status VARCHAR(20));
CREATE TABLE IF NOT EXISTS almox_matriz.`pcm_det` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_pcm INT NOT NULL, item INT, id_material INT, descricao VARCHAR(255),
  unidade VARCHAR(10), quantidade_requisitada DOUBLE NOT NULL DEFAULT 0, quantidade_pedida DOUBLE NOT NULL DEFAULT 0, valor_unitario DOUBLE NOT NULL DEFAULT 0,
  valor_total DOUBLE NOT NULL DEFAULT 0);
CREATE TABLE IF NOT EXISTS almox_matriz.`pcm_rastreamento` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_pcm INT, data DATETIME, descricao VARCHAR(255),
  id_usuario INT, nome_usuario VARCHAR(100));
CREATE TABLE IF NOT EXISTS almox_matriz.`pcm_cotacao` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_pcm INT NOT NULL, data_cotacao DATE, id_fornecedor INT,
  nome_fornecedor VARCHAR(150), id_transportador INT, nome_transportador VARCHAR(150), modalidade_frete VARCHAR(10), valor_frete DOUBLE NOT NULL DEFAULT 0,
  condicoes VARCHAR(255), observacoes TEXT, garantia VARCHAR(100), id_local_entrega INT NULL, local_entrega VARCHAR(255), validade VARCHAR(100),
  prazo_entrega VARCHAR(100), dif_aliq_icms_aliq DOUBLE NOT NULL DEFAULT 0, dif_aliq_icms_valor DOUBLE NOT NULL DEFAULT 0,
  substituicao_tributaria DOUBLE NOT NULL DEFAULT 0, fecp DOUBLE NOT NULL DEFAULT 0, valor_total DOUBLE NOT NULL DEFAULT 0, valor_extenso VARCHAR(255),
  data_adc VARCHAR(20) NULL, data_solicitada DATE NULL);
CREATE TABLE IF NOT EXISTS almox_matriz.`pcm_cotacao_det` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_cotacao INT NOT NULL, id_pcm INT, id_fornecedor INT,
  item INT, id_material INT, descricao_material VARCHAR(255), marca VARCHAR(100), unidade VARCHAR(10), quantidade DOUBLE NOT NULL DEFAULT 0,
  aliquota_icms DOUBLE NOT NULL DEFAULT 0, aliquota_ipi DOUBLE NOT NULL DEFAULT 0, aliquota_icms_dif DOUBLE NOT NULL DEFAULT 0, base_icms DOUBLE NOT NULL DEFAULT 0,
  valor_icms DOUBLE NOT NULL DEFAULT 0, valor_ipi DOUBLE NOT NULL DEFAULT 0, valor_icms_dif DOUBLE NOT NULL DEFAULT 0, valor_unitario DOUBLE NOT NULL DEFAULT 0,
  valor_total DOUBLE NOT NULL DEFAULT 0);
CREATE TABLE IF NOT EXISTS almox_matriz.`solicitacao` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, data_solicitacao DATE, data_previsao_entrega DATE, id_setor INT,
  id_centro_custo INT, id_usuario INT, descricao VARCHAR(255), solicitante VARCHAR(100), recebedor VARCHAR(100), regional INT);
CREATE TABLE IF NOT EXISTS almox_matriz.`solicitacao_det` (id INT NOT NULL, item INT NOT NULL, id_material INT, descricao_material VARCHAR(255), unidade VARCHAR(10),
  quantidade_solicitada DOUBLE NOT NULL DEFAULT 0, data_entrega DATE NULL, PRIMARY KEY (id, item));
CREATE TABLE IF NOT EXISTS almox_matriz.`laudo` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, data DATE, data_apontamento DATE, tipo VARCHAR(50), id_empresa VARCHAR(10),
  descricao_empresa VARCHAR(150), id_ordem VARCHAR(10), id_ordem_vida VARCHAR(10), ordem VARCHAR(30), subordem VARCHAR(30), ti VARCHAR(30), id_natureza INT,
  conta_deb VARCHAR(30), conta_cred VARCHAR(30), responsavel VARCHAR(100), endereco VARCHAR(255), descricao VARCHAR(255), enviado_para CHAR(1),
  id_setor VARCHAR(10), descricao_setor VARCHAR(100), id_centro_custo VARCHAR(10), descricao_centro_custo VARCHAR(100), id_os VARCHAR(20),
  nome_consumidor VARCHAR(150), numero_medidor VARCHAR(30), leitura_atual DOUBLE NULL, id_consumidor VARCHAR(20), sequencia INT NULL, observacao TEXT, regional INT);
CREATE TABLE IF NOT EXISTS almox_matriz.`laudo_det` (id_det INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id INT NOT NULL, id_det_sub INT NOT NULL DEFAULT 0,
  id_material_origem INT, descr_material_origem VARCHAR(255), unidade_origem VARCHAR(10), quantidade_origem DOUBLE NOT NULL DEFAULT 0,
  valor_origem DOUBLE NOT NULL DEFAULT 0, valor_total_origem DOUBLE NOT NULL DEFAULT 0, almox_origem VARCHAR(5), uc_origem TINYINT NOT NULL DEFAULT 0,
  destino VARCHAR(50), id_material_destino INT, descr_material_destino VARCHAR(255), unidade_destino VARCHAR(10), quantidade_destino DOUBLE NOT NULL DEFAULT 0,
  valor_destino DOUBLE NOT NULL DEFAULT 0, valor_total_destino DOUBLE NOT NULL DEFAULT 0, almox_destino VARCHAR(5));
ALTER TABLE almox_matriz.`reparo` ADD COLUMN IF NOT EXISTS `data` DATE NULL, ADD COLUMN IF NOT EXISTS `data_envio` DATE NULL, ADD COLUMN IF NOT EXISTS `data_cancelamento` DATE NULL,
  ADD COLUMN IF NOT EXISTS `almox` VARCHAR(5), ADD COLUMN IF NOT EXISTS `tipo_ordem` VARCHAR(10), ADD COLUMN IF NOT EXISTS `data_prazo` DATE NULL;
ALTER TABLE almox_matriz.`saida` ADD COLUMN IF NOT EXISTS `id_orcamento` INT NULL;
CREATE TABLE IF NOT EXISTS almox_matriz.`orcamento` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_anual INT, id_string VARCHAR(20), tipo VARCHAR(5), data DATE,
  beneficiado VARCHAR(150), descricao_obra VARCHAR(255), referencia VARCHAR(255), ref_local VARCHAR(255), id_logradouro INT NOT NULL DEFAULT 0, id_logradouro_integracao INT NOT NULL DEFAULT 0,
  caminho_dwg VARCHAR(255), descr_logradouro VARCHAR(255), circuito VARCHAR(50), chave VARCHAR(50), posto VARCHAR(50), ligacao VARCHAR(50), inicio DOUBLE NULL,
  termino DOUBLE NULL, validade INT NULL, circuito_fase VARCHAR(50), rede VARCHAR(50), obra VARCHAR(50), extensao_at DOUBLE NOT NULL DEFAULT 0,
  extensao_bt DOUBLE NOT NULL DEFAULT 0, reforma_at DOUBLE NOT NULL DEFAULT 0, reforma_bt DOUBLE NOT NULL DEFAULT 0, ti VARCHAR(50), recursos INT NULL,
  transp_valor_km DOUBLE NOT NULL DEFAULT 0, transp_km DOUBLE NOT NULL DEFAULT 0, transp_valor DOUBLE NOT NULL DEFAULT 0, transp_valor_km_ret DOUBLE NOT NULL DEFAULT 0,
  transp_km_ret DOUBLE NOT NULL DEFAULT 0, transp_valor_ret DOUBLE NOT NULL DEFAULT 0, custo_adm_percentual DOUBLE NOT NULL DEFAULT 0,
  custo_administrativo DOUBLE NOT NULL DEFAULT 0, custo_outro DOUBLE NOT NULL DEFAULT 0, pf_classe_consumo VARCHAR(10), pf_kw DOUBLE NOT NULL DEFAULT 0,
  pf_periodo INT NOT NULL DEFAULT 0, observacao TEXT, valor_unitario_homem_hora DOUBLE NOT NULL DEFAULT 0, id_projeto INT NULL, regional INT,
  id_string_importacao VARCHAR(30), arquivo_importacao VARCHAR(255), data_processamento DATE NULL);
CREATE TABLE IF NOT EXISTS almox_matriz.`orcamento_det` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_orcamento INT NOT NULL, id_variavel INT, id_variavel_det INT NULL,
  id_string VARCHAR(30), descricao VARCHAR(255), almox VARCHAR(5), unidade VARCHAR(10), quantidade DOUBLE NOT NULL DEFAULT 0, quantidade_saida DOUBLE NOT NULL DEFAULT 0,
  valor_unitario DOUBLE NOT NULL DEFAULT 0, valor_total DOUBLE NOT NULL DEFAULT 0, valor_unitario_homem_hora DOUBLE NOT NULL DEFAULT 0,
  valor_total_monetario DOUBLE NOT NULL DEFAULT 0, homem_hora DOUBLE NOT NULL DEFAULT 0, tipo VARCHAR(5), sub_tipo VARCHAR(20) NULL, ponto INT NOT NULL DEFAULT 0,
  uc TINYINT NOT NULL DEFAULT 0, importacao TINYINT NOT NULL DEFAULT 0);
CREATE TABLE IF NOT EXISTS almox_matriz.`orcamento_proc` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_orcamento INT NOT NULL, descricao VARCHAR(255),
  valor DOUBLE NOT NULL DEFAULT 0, tipo VARCHAR(10));
CREATE TABLE IF NOT EXISTS almox_matriz.orcamento_historico (id INT AUTO_INCREMENT PRIMARY KEY, id_orcamento INT NOT NULL, historico VARCHAR(255),
  id_usuario INT, nome_usuario VARCHAR(100), data_hora_usuario DATETIME);
CREATE TABLE IF NOT EXISTS almox_matriz.`orcamento_projeto` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, img_prazo BLOB NULL, id_orcamento INT NULL, protocolo VARCHAR(30),
  beneficiado VARCHAR(150), descricao VARCHAR(255), referencia VARCHAR(255), id_logradouro INT NULL, descricao_logradouro VARCHAR(255), id_bairro INT NULL,
  descricao_bairro VARCHAR(150), tipo_obra VARCHAR(50), tipo_sistema VARCHAR(50), tipo_modulo VARCHAR(50), tipo_rede VARCHAR(50), tipo_motivo VARCHAR(50),
  descricao_motivo VARCHAR(255), prioridade VARCHAR(20), data_inicio DATE NULL, data_limite DATE NULL, data_conclusao DATE NULL, data_cancelamento DATE NULL,
  descricao_cancelamento VARCHAR(255), status VARCHAR(2), id_colaborador INT NULL, nome_colaborador VARCHAR(150));
CREATE TABLE IF NOT EXISTS almox_matriz.`orcamento_proj_obs` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_projeto INT NOT NULL, tipo_obs CHAR(1), data DATETIME,
  observacao TEXT, id_usuario INT, descricao_usuario VARCHAR(100));
-- a project's conductors (metres by voltage) and other equipment (frmCadastroOrcProjeto), a budget's sketches (frmOrcamento)
CREATE TABLE IF NOT EXISTS almox_matriz.`orcamento_proj_condutor` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_projeto INT NOT NULL, id_material INT,
  descricao VARCHAR(255), quantidade DOUBLE NOT NULL DEFAULT 0, tensao VARCHAR(5));
CREATE TABLE IF NOT EXISTS almox_matriz.`orcamento_proj_equip` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_projeto INT NOT NULL, id_material INT,
  descricao VARCHAR(255), quantidade DOUBLE NOT NULL DEFAULT 0);
CREATE TABLE IF NOT EXISTS almox_matriz.`orcamento_croqui` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_orcamento INT NOT NULL, descricao VARCHAR(255),
  imagem MEDIUMBLOB NULL);
-- archiving of a budget's papers (frmOrcamentoAcompanhamento): the areas and where each budget is kept
CREATE TABLE IF NOT EXISTS almox_matriz.`orcamento_arquivamento_area` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, descricao VARCHAR(150), id_area_principal INT NULL);
CREATE TABLE IF NOT EXISTS almox_matriz.`orcamento_arquivamento` (id_orcamento INT NOT NULL PRIMARY KEY, data DATE, id_area INT, estante VARCHAR(30),
  prateleira VARCHAR(30), pasta VARCHAR(30), observacao TEXT, executado TINYINT NOT NULL DEFAULT 0);
CREATE TABLE IF NOT EXISTS almox_matriz.logra_cidade (id INT AUTO_INCREMENT PRIMARY KEY, descricao VARCHAR(150), estado CHAR(2));
CREATE TABLE IF NOT EXISTS almox_matriz.logra_bairro (id INT AUTO_INCREMENT PRIMARY KEY, id_cidade INT, descricao VARCHAR(150), descricao_cidade VARCHAR(150));
CREATE TABLE IF NOT EXISTS almox_matriz.`logra_rua` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_cidade INT, id_bairro INT, descricao VARCHAR(150), cep VARCHAR(10),
  descricao_completa VARCHAR(255), descricao_bairro VARCHAR(150), descricao_cidade VARCHAR(150));
CREATE TABLE IF NOT EXISTS almox_matriz.`servico` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, descricao VARCHAR(255), homem_hora_aplicacao DOUBLE NOT NULL DEFAULT 0,
  homem_hora_retirada DOUBLE NOT NULL DEFAULT 0, tipo_linha CHAR(1) NULL);
CREATE TABLE IF NOT EXISTS almox_matriz.`prestador_servico` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, nome VARCHAR(150), valor_homem_hora DOUBLE NOT NULL DEFAULT 0,
  valor_homem_hora_linha_viva DOUBLE NOT NULL DEFAULT 0);
CREATE TABLE IF NOT EXISTS almox_matriz.`estrutura` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_descricao VARCHAR(30), descricao VARCHAR(255), almox VARCHAR(5),
  homem_hora_aplicacao DOUBLE NOT NULL DEFAULT 0, homem_hora_retirada DOUBLE NOT NULL DEFAULT 0, regional INT);
-- accounting database (named by configuration integracao.bd.contab): batches and the exported journal
CREATE DATABASE IF NOT EXISTS contab CHARACTER SET utf8;
CREATE TABLE IF NOT EXISTS contab.`ctb_lote` (cod_lote VARCHAR(6) NOT NULL PRIMARY KEY, ABERTO_FECHADO CHAR(1) NOT NULL DEFAULT 'A');
CREATE TABLE IF NOT EXISTS contab.`diario` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_lote INT, numero_lote VARCHAR(10), descricao_lote VARCHAR(100), data DATE,
  id_origem INT, documento VARCHAR(20), item INT, conta VARCHAR(30), historico VARCHAR(255), valor DOUBLE NOT NULL DEFAULT 0, tipo CHAR(1), id_empresa INT);
CREATE TABLE IF NOT EXISTS contab.`plano_contas` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, conta_impressao VARCHAR(30), conta VARCHAR(30), descricao VARCHAR(150), id_empresa INT,
  tipo CHAR(1), grau INT, ativo TINYINT NOT NULL DEFAULT 1);
CREATE TABLE IF NOT EXISTS contab.`ctb_diario_header` (id_header INT NOT NULL PRIMARY KEY, forma_lcto CHAR(1), nr_lote VARCHAR(10), data_lcto DATE,
  centro_custo VARCHAR(30), program_ident VARCHAR(30), cod_ident VARCHAR(10), cod_lcto_ident VARCHAR(30));
CREATE TABLE IF NOT EXISTS contab.`ctb_diario_details` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_header INT NOT NULL, nr_conta VARCHAR(30),
  desc_hp VARCHAR(255), valor DOUBLE NOT NULL DEFAULT 0, tipo_lcto CHAR(1), conciliado VARCHAR(5));
CREATE TABLE IF NOT EXISTS contab.`ctb_saldos` (PERIODO DATE NOT NULL, conta VARCHAR(30) NOT NULL, SALDOANTERIOR DOUBLE);
CREATE TABLE IF NOT EXISTS contab.ctb_plano_contas (conta VARCHAR(30) NOT NULL PRIMARY KEY, `descrição` VARCHAR(150));
-- the accounting database's journal, balances and settings that the entries and the daily closing write when they book at origin (modPrincipal, modContab)
CREATE TABLE IF NOT EXISTS contab.CTB_LOG_LCTO_BALANCETE (ID INT AUTO_INCREMENT PRIMARY KEY, PERIODO DATE, DATA_ULTIMO_LCTO DATETIME, tipo VARCHAR(5));
CREATE TABLE IF NOT EXISTS contab.ctb_saldos_temp (conta VARCHAR(30) NOT NULL, periodo VARCHAR(10) NOT NULL, saldoanterior DOUBLE NOT NULL DEFAULT 0,
  debito DOUBLE NOT NULL DEFAULT 0, credito DOUBLE NOT NULL DEFAULT 0, saldoatual DOUBLE NOT NULL DEFAULT 0);
CREATE TABLE IF NOT EXISTS contab.lote (id INT NOT NULL PRIMARY KEY, status CHAR(1));
CREATE TABLE IF NOT EXISTS contab.historico_padrao (id INT NOT NULL PRIMARY KEY, descricao VARCHAR(255), ativo TINYINT NOT NULL DEFAULT 1);
CREATE TABLE IF NOT EXISTS contab.configuracoes (nome VARCHAR(50) NOT NULL PRIMARY KEY, valor VARCHAR(255));
-- the accounting's open month (aaaamm), the month of the seed's active date: Retornar fechamento anterior compares with it
INSERT IGNORE INTO contab.configuracoes (nome, valor) VALUES ('ano_mes', '202612');
-- the company's own chart when no accounting database is named (frmCadastroContabilizacao)
CREATE TABLE IF NOT EXISTS almox_matriz.ctb_plano_contas (conta VARCHAR(30) NOT NULL PRIMARY KEY, conta_impressao VARCHAR(30), tipo CHAR(1), grau INT);
-- financial database (named by configuration integracao.bd.financeiro): cost types, cost centres, contracts and the payables an entry exports;
-- a cost type is numbered by the table as Cadastros > Custos registers it, and one with no supplier of its own has its withheld tax paid to supplier 0
CREATE DATABASE IF NOT EXISTS financeiro_melvodex CHARACTER SET utf8;
CREATE TABLE IF NOT EXISTS financeiro_melvodex.pagar (IdLancamento INT AUTO_INCREMENT PRIMARY KEY, NumeroDocumento VARCHAR(30), DataLancamento DATE,
  Contrato VARCHAR(30), id_contrato INT NULL, Fornecedor INT, Descricao VARCHAR(255), DataEmissao DATE, Tipo VARCHAR(5), ValorDocumento DOUBLE NOT NULL DEFAULT 0,
  Simples CHAR(1), TipoDocumento VARCHAR(5), serie VARCHAR(10), icms DOUBLE NOT NULL DEFAULT 0, descicms DOUBLE NOT NULL DEFAULT 0, cfop VARCHAR(10),
  chave VARCHAR(44), Difaliquota DOUBLE NOT NULL DEFAULT 0, valordif DOUBLE NOT NULL DEFAULT 0, id_origem INT, id_origemtransp INT NULL,
  origem VARCHAR(20), TipoLacto VARCHAR(5), tipo_custo VARCHAR(20), finalizado CHAR(1) NOT NULL DEFAULT 'N', IdUsuario INT, DataInclusao DATETIME,
  DataAlteracao DATETIME);
CREATE TABLE IF NOT EXISTS financeiro_melvodex.pagarvalor (id INT AUTO_INCREMENT PRIMARY KEY, IdChave INT, Custo VARCHAR(100), Sinal CHAR(1),
  IdLancamento INT, Valor DOUBLE NOT NULL DEFAULT 0, IdUsuario INT, DataInclusao DATETIME, DataAlteracao DATETIME);
CREATE TABLE IF NOT EXISTS financeiro_melvodex.vencimentos (IdVencimentos INT AUTO_INCREMENT PRIMARY KEY, IdLancamentos INT, DataVencimento DATE,
  Documento VARCHAR(30), ValorDocumento DOUBLE NOT NULL DEFAULT 0, Tipo VARCHAR(5), ValorTotal DOUBLE NOT NULL DEFAULT 0, ValorPagar DOUBLE NOT NULL DEFAULT 0,
  ValorSemAcres DOUBLE NOT NULL DEFAULT 0, status VARCHAR(20), pago CHAR(1) NOT NULL DEFAULT 'N', finalizado CHAR(1) NOT NULL DEFAULT 'N', IdUsuario INT, DataInclusao DATETIME,
  DataAlteracao DATETIME);
CREATE TABLE IF NOT EXISTS financeiro_melvodex.vencimentosbaixa (id INT AUTO_INCREMENT PRIMARY KEY, IdLancamentos INT, valorbaixa DOUBLE NOT NULL DEFAULT 0);
CREATE TABLE IF NOT EXISTS financeiro_melvodex.centro_custo (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_string VARCHAR(30), descricao VARCHAR(150), conta_impressao VARCHAR(30));
CREATE TABLE IF NOT EXISTS financeiro_melvodex.pagarcentrocusto (id INT AUTO_INCREMENT PRIMARY KEY, IdCentroCusto INT, Codigo VARCHAR(20), Descricao VARCHAR(100),
  Tabela INT, IdLancamento INT, ValorCentroCusto DOUBLE NOT NULL DEFAULT 0, IdUsuario INT, DataInclusao DATETIME, DataAlteracao DATETIME);
CREATE TABLE IF NOT EXISTS financeiro_melvodex.tipo_custo (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, descricao VARCHAR(100), sinal CHAR(1) NOT NULL DEFAULT '+', percentual DOUBLE NOT NULL DEFAULT 0,
  tributo VARCHAR(20), id_fornecedor INT NOT NULL DEFAULT 0, historico_padrao VARCHAR(255), ativo TINYINT NOT NULL DEFAULT 1);
CREATE TABLE IF NOT EXISTS financeiro_melvodex.contrato (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, contrato VARCHAR(30), contratada VARCHAR(150), Valor DECIMAL(15,4) NOT NULL DEFAULT 0,
  ValorReajustado DECIMAL(15,4) NOT NULL DEFAULT 0, valoraditivo DECIMAL(15,4) NOT NULL DEFAULT 0, Finalizado CHAR(1) NOT NULL DEFAULT 'N');
-- the daily closing's snapshots of stock and transit, one table per day (frmFechamentoDiario, read back by frmFechamentoDiarioVoltarDia)
CREATE DATABASE IF NOT EXISTS almox CHARACTER SET utf8;
-- classification database (vida): types of UC and asset, UAR, modular centres, orders
CREATE DATABASE IF NOT EXISTS vida CHARACTER SET utf8;
CREATE TABLE IF NOT EXISTS vida.`cad_tipo_uc` (cod_tipo_uc INT NOT NULL PRIMARY KEY, descricao VARCHAR(150));
CREATE TABLE IF NOT EXISTS vida.`cad_tipo_bem` (cod_tipo_bem INT NOT NULL, cod_tipo_uc INT NOT NULL, descricao VARCHAR(150), a2 VARCHAR(50), a3 VARCHAR(50),
  a4 VARCHAR(50), a5 VARCHAR(50), a6 VARCHAR(50), PRIMARY KEY (cod_tipo_bem, cod_tipo_uc));
CREATE TABLE IF NOT EXISTS vida.`cad_uar` (cod_uar INT NOT NULL, cod_tipo_uc INT NOT NULL, descricao VARCHAR(150), PRIMARY KEY (cod_uar, cod_tipo_uc));
CREATE TABLE IF NOT EXISTS vida.`cad_tabela` (codigo INT NOT NULL, tabela VARCHAR(50) NOT NULL, descricao VARCHAR(150), PRIMARY KEY (codigo, tabela));
CREATE TABLE IF NOT EXISTS vida.`material` (id INT NOT NULL, uc TINYINT NOT NULL DEFAULT 0, forma_cadast CHAR(1), a2 INT NULL, a3 INT NULL, a4 INT NULL,
  a5 INT NULL, a6 INT NULL, tipo_bem INT NULL, tipo_uc INT NULL, uar INT NULL, tipo_uc2 INT NULL, tipo_uc3 INT NULL, PRIMARY KEY (id, uc));
CREATE TABLE IF NOT EXISTS vida.`cad_cm1` (id INT NOT NULL PRIMARY KEY, descricao VARCHAR(150));
CREATE TABLE IF NOT EXISTS vida.`cad_cm2` (id INT NOT NULL PRIMARY KEY, descricao VARCHAR(150));
CREATE TABLE IF NOT EXISTS vida.`cad_cm3` (id INT NOT NULL PRIMARY KEY, descricao VARCHAR(150));
CREATE TABLE IF NOT EXISTS vida.`cad_ordem` (id_ordem INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_orcamento_string VARCHAR(20), part_fin_cons DOUBLE NOT NULL DEFAULT 0,
  id_tipo_ordem INT NOT NULL DEFAULT 0, cod_ordem VARCHAR(30), sub_ordem VARCHAR(30), modelo_ordem VARCHAR(10), descricao VARCHAR(255), cod_conta VARCHAR(30), dt_fim DATE,
  id_tipo_instalacao INT NULL, acoc_dt_emissao DATE NULL);
-- the ODC order register (frmCadOrdem_vida): the fields its Salvar writes and BuscaDados reads, its order types, item and contract lists, and the classifications that hold an order
ALTER TABLE vida.`cad_ordem` ADD COLUMN IF NOT EXISTS dt_inicio DATE NULL, ADD COLUMN IF NOT EXISTS dt_soli DATE NULL, ADD COLUMN IF NOT EXISTS item_orc INT NULL,
  ADD COLUMN IF NOT EXISTS id_tipo_ordem_relacionada INT NULL, ADD COLUMN IF NOT EXISTS sub_ordem_relacionada VARCHAR(30), ADD COLUMN IF NOT EXISTS tensao VARCHAR(30),
  ADD COLUMN IF NOT EXISTS tipo_obra VARCHAR(50), ADD COLUMN IF NOT EXISTS classe_tensao VARCHAR(50), ADD COLUMN IF NOT EXISTS classificacao VARCHAR(50),
  ADD COLUMN IF NOT EXISTS id_orcamento INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS tipo VARCHAR(5), ADD COLUMN IF NOT EXISTS motivo VARCHAR(255),
  ADD COLUMN IF NOT EXISTS beneficiado VARCHAR(150), ADD COLUMN IF NOT EXISTS endereco VARCHAR(255), ADD COLUMN IF NOT EXISTS entidade VARCHAR(150),
  ADD COLUMN IF NOT EXISTS cod_engenheiro VARCHAR(20), ADD COLUMN IF NOT EXISTS descr_detalhada TEXT, ADD COLUMN IF NOT EXISTS origem_recursos INT NULL,
  ADD COLUMN IF NOT EXISTS tipo_compra VARCHAR(50), ADD COLUMN IF NOT EXISTS id_contrato INT NULL, ADD COLUMN IF NOT EXISTS perc_financiado DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS id_programa INT NULL, ADD COLUMN IF NOT EXISTS id_contrato_concessao INT NULL, ADD COLUMN IF NOT EXISTS cm1 INT NULL,
  ADD COLUMN IF NOT EXISTS cm2 INT NULL, ADD COLUMN IF NOT EXISTS cm3 INT NULL, ADD COLUMN IF NOT EXISTS centro_custo VARCHAR(150),
  ADD COLUMN IF NOT EXISTS material DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS pessoal DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS serv_terceiros DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS transporte DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS administracao DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS outros_custos DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS joa DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS material_desat DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS enc_financeiro DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS uniao_est_mun DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS doacoes_subvencoes DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS pee DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS pesq_desenv DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS universalizacao DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS outros DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS total_part_doacoes DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS total_custos DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS contabilizar TINYINT NOT NULL DEFAULT 1;
-- frmCadOrdem_vida's lookups: order types, programmes, budget items, contracts, engineers, concessions, installation types, classifications;
-- the order types with their account are also frmCadastroLaudo's order search
CREATE TABLE IF NOT EXISTS vida.`cad_tipo_ordem` (id_tipo_ordem INT NOT NULL AUTO_INCREMENT PRIMARY KEY, cod_tipo_ordem VARCHAR(20), descricao VARCHAR(150), cod_conta VARCHAR(30), modelo_ordem VARCHAR(10));
CREATE TABLE IF NOT EXISTS vida.`cad_programa` (id_programa INT NOT NULL PRIMARY KEY, descricao VARCHAR(150));
CREATE TABLE IF NOT EXISTS vida.`cad_item_orc` (id_item_orc INT NOT NULL AUTO_INCREMENT PRIMARY KEY, descricao VARCHAR(150));
CREATE TABLE IF NOT EXISTS vida.`cad_contrato` (id_contrato INT NOT NULL PRIMARY KEY, descricao VARCHAR(150));
CREATE TABLE IF NOT EXISTS vida.`cad_engenheiro` (cod_engenheiro VARCHAR(20) NOT NULL PRIMARY KEY, descricao VARCHAR(150));
CREATE TABLE IF NOT EXISTS vida.`cad_contrato_concessao` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, descricao VARCHAR(150));
CREATE TABLE IF NOT EXISTS vida.`cad_tipo_instalacao` (id INT NOT NULL PRIMARY KEY, descricao VARCHAR(150));
CREATE TABLE IF NOT EXISTS vida.`cad_classificacao` (id_classificacao INT NOT NULL AUTO_INCREMENT PRIMARY KEY, cod_ordem VARCHAR(30), sub_ordem VARCHAR(30), modelo_ordem VARCHAR(10));
-- the assets an EG laudo deactivates on its ODD (frmCadastroLaudoEquipGeral's Salvar Vida)
CREATE TABLE IF NOT EXISTS vida.`desativacao_eg` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_laudo INT NOT NULL, data DATE, cod_ordem VARCHAR(30), sub_ordem VARCHAR(30),
  registro INT, descricao VARCHAR(255), quantidade DOUBLE NOT NULL DEFAULT 0, valor_avaliado DOUBLE NOT NULL DEFAULT 0, destino VARCHAR(50), id_usuario INT, data_hora_usuario DATETIME);
-- vehicle system database (named by configuration integracao.bd.veiculos): drivers and their hourly cost, vehicles
CREATE DATABASE IF NOT EXISTS veiculos CHARACTER SET utf8;
CREATE TABLE IF NOT EXISTS veiculos.`colaborador` (id INT NOT NULL PRIMARY KEY, nome VARCHAR(150), cpf VARCHAR(20), rg VARCHAR(20), descricao_setor VARCHAR(100), profissao VARCHAR(100));
CREATE TABLE IF NOT EXISTS veiculos.`colaborador_salario` (id_colaborador INT NOT NULL, ano_mes INT NOT NULL, custo_hora DOUBLE NULL);
CREATE TABLE IF NOT EXISTS veiculos.`veiculo` (id INT NOT NULL PRIMARY KEY, descricao VARCHAR(150), placa VARCHAR(10), descricao_marca VARCHAR(100), ano INT NULL, modelo VARCHAR(50));
ALTER TABLE veiculos.`veiculo` ADD COLUMN IF NOT EXISTS km DOUBLE NOT NULL DEFAULT 0;
-- the vehicles' costs (DRM > Lançamento de Custos, frmLancamentoCusto; > Lançamento de Combustível, frmCustoCombustivel), their products, fuel requisitions
-- and the vehicle system's open month (configuracoes 'ano_mes': no cost is posted before it)
CREATE TABLE IF NOT EXISTS veiculos.`tipo_custo` (id INT NOT NULL PRIMARY KEY, descricao VARCHAR(100));
CREATE TABLE IF NOT EXISTS veiculos.`custo_outros` (id INT NOT NULL, data DATE, id_tipo_custo INT, descricao_tipo_custo VARCHAR(150), valor DOUBLE NOT NULL DEFAULT 0,
  id_veiculo INT, descricao_veiculo VARCHAR(200), observacoes TEXT, id_usuario INT, nome_usuario VARCHAR(100), data_usuario DATETIME, KEY (id));
CREATE TABLE IF NOT EXISTS veiculos.`produto` (id INT NOT NULL PRIMARY KEY, descricao VARCHAR(150), unidade VARCHAR(10));
CREATE TABLE IF NOT EXISTS veiculos.`custo_outros_det` (id_custo INT NOT NULL, id_produto INT NOT NULL, descricao_produto VARCHAR(150), unidade_produto VARCHAR(10),
  quantidade_produto DOUBLE NOT NULL DEFAULT 0, valor_unitario_produto DOUBLE NOT NULL DEFAULT 0, valor_total_produto DOUBLE NOT NULL DEFAULT 0, PRIMARY KEY (id_custo, id_produto));
CREATE TABLE IF NOT EXISTS veiculos.`requisicao` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, data DATE, indicativo VARCHAR(30), placa VARCHAR(10), id_veiculo INT,
  descricao_veiculo VARCHAR(150), descricao_requisitante VARCHAR(150), descricao_motorista VARCHAR(150), data_baixa DATE NULL, data_cancelamento DATE NULL);
CREATE TABLE IF NOT EXISTS veiculos.`custo_combustivel` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, data DATE, id_veiculo INT, descricao_veiculo VARCHAR(150), placa VARCHAR(10),
  km DOUBLE NOT NULL DEFAULT 0, km_rodado DOUBLE NOT NULL DEFAULT 0, quantidade DOUBLE NOT NULL DEFAULT 0, valor_unitario DOUBLE NOT NULL DEFAULT 0,
  valor_total DOUBLE NOT NULL DEFAULT 0, media_km_litro DOUBLE NULL, media_km_reais DOUBLE NULL, id_requisicao INT NULL, id_fornecedor INT NULL,
  descricao_fornecedor VARCHAR(150), id_usuario INT, nome_usuario VARCHAR(100), data_usuario DATETIME);
CREATE TABLE IF NOT EXISTS veiculos.`configuracoes` (nome VARCHAR(50) NOT NULL PRIMARY KEY, valor VARCHAR(255));
INSERT IGNORE INTO veiculos.`configuracoes` (nome, valor) VALUES ('ano_mes', '202612');
-- fiscal system database (named by configuration integracao.bd.fiscal): the natures of income a supplier is given (frmCadastroFornecedor's REINF search,
-- read back by frmEntradaNFServicos) and the Reinf 4020 payments and events a service entry with withholdings writes (its company's id is read)
CREATE DATABASE IF NOT EXISTS fiscal CHARACTER SET utf8;
CREATE TABLE IF NOT EXISTS fiscal.`natureza_rendimento` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, codigo INT NOT NULL);
CREATE TABLE IF NOT EXISTS fiscal.`pagamento_beneficiario_juridico` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, cnpjBenef VARCHAR(14), nmBenef VARCHAR(150), natRend INT,
  dtFG DATE, vlrBruto DECIMAL(15,2) NOT NULL DEFAULT 0, nrProc VARCHAR(30), nrInscAdv VARCHAR(30), nifBenef VARCHAR(30), id_nat_rendimento INT, ano_mes INT,
  vlrBase DECIMAL(15,2) NOT NULL DEFAULT 0, vlrImposto DECIMAL(15,2) NOT NULL DEFAULT 0, vlrBaseAgregada DECIMAL(15,2) NOT NULL DEFAULT 0,
  vlrImpostoAgregada DECIMAL(15,2) NOT NULL DEFAULT 0, vlrBaseCSLL DECIMAL(15,2) NOT NULL DEFAULT 0, vlrImpostoCSLL DECIMAL(15,2) NOT NULL DEFAULT 0,
  vlrBasePis DECIMAL(15,2) NOT NULL DEFAULT 0, vlrImpostoPis DECIMAL(15,2) NOT NULL DEFAULT 0, vlrBaseCofins DECIMAL(15,2) NOT NULL DEFAULT 0,
  vlrImpostoCofins DECIMAL(15,2) NOT NULL DEFAULT 0, id_drs_almox INT);
CREATE TABLE IF NOT EXISTS fiscal.`eventos_reinf` (id INT NOT NULL PRIMARY KEY, evento VARCHAR(255), status VARCHAR(20), data DATETIME, id_empresa INT,
  identificador VARCHAR(20), pkey VARCHAR(40), info_complementar VARCHAR(20));
CREATE TABLE IF NOT EXISTS fiscal.`empresa` (id INT NOT NULL PRIMARY KEY);
-- commercial system database, LinkCenter (named by configuration integracao.bd.linkcenter, which no seed sets: with it the budgets' street search reads
-- this logra_rua): the service orders with their consumer unit, new or existing (frmSaidaRequisicao, frmCadastroOrcProjeto, frmCadastroLaudo's OS search),
-- the streets, and the meter requests still without a warehouse requisition (frmPrincipal's notice)
CREATE DATABASE IF NOT EXISTS linkcenter CHARACTER SET utf8;
CREATE TABLE IF NOT EXISTS linkcenter.`os` (cod INT NOT NULL AUTO_INCREMENT PRIMARY KEY, sequencia_os VARCHAR(20), protocolo VARCHAR(20), data_soli DATE, zlc VARCHAR(30),
  nomesol VARCHAR(150), solicitante VARCHAR(150), descr_serv VARCHAR(255), descr_class_comercial VARCHAR(100), prioridade CHAR(1), id_uc INT,
  uc_nova_ligacao TINYINT NOT NULL DEFAULT 0);
CREATE TABLE IF NOT EXISTS linkcenter.`uc` (id INT NOT NULL PRIMARY KEY, endereco VARCHAR(255));
CREATE TABLE IF NOT EXISTS linkcenter.`uc_nova_ligacao` (id INT NOT NULL PRIMARY KEY, endereco VARCHAR(255));
CREATE TABLE IF NOT EXISTS linkcenter.`logra_rua` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, descricao VARCHAR(150), cep VARCHAR(10), descricao_bairro VARCHAR(150),
  descricao_municipio VARCHAR(150));
CREATE TABLE IF NOT EXISTS linkcenter.`solicitacao_medidor` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, data_requisicao_almox DATE NULL);
-- the costs an entry posts on an order (frmEntradaNFServicos' ODI and ODD)
CREATE TABLE IF NOT EXISTS vida.`lan_custo` (id_lan_custo INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_tipo_ordem INT, cod_ordem VARCHAR(20), sub_ordem VARCHAR(20), modelo_ordem VARCHAR(5),
  conta VARCHAR(30), titulo VARCHAR(255), valor DECIMAL(15,4) NOT NULL DEFAULT 0, compl_hp VARCHAR(255), cod_tipo_custo INT, id_hp INT, data DATE, num_doc VARCHAR(20), importado_almox INT NOT NULL DEFAULT 0,
  importado_veiculos INT NOT NULL DEFAULT 0, lancto_manual INT NOT NULL DEFAULT 0, data_hora_usuario DATETIME, id_usuario INT);
-- frmSaida (cont.): the fabrication whose exit frmSaida effects (frmFabricacao)
CREATE TABLE IF NOT EXISTS almox_matriz.fabricacao (id INT AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE almox_matriz.fabricacao ADD COLUMN IF NOT EXISTS data_documento DATE, ADD COLUMN IF NOT EXISTS data_efetivacao DATE NULL,
  ADD COLUMN IF NOT EXISTS data_cancelamento DATE NULL, ADD COLUMN IF NOT EXISTS id_servico INT NULL, ADD COLUMN IF NOT EXISTS descricao_servico VARCHAR(255),
  ADD COLUMN IF NOT EXISTS qtde_hh_servico DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS id_saida INT, ADD COLUMN IF NOT EXISTS id_entrada INT,
  ADD COLUMN IF NOT EXISTS id_estrutura INT NULL, ADD COLUMN IF NOT EXISTS ident_estrutura VARCHAR(30), ADD COLUMN IF NOT EXISTS descricao_estrutura VARCHAR(255),
  ADD COLUMN IF NOT EXISTS descricao VARCHAR(255), ADD COLUMN IF NOT EXISTS regional INT;
CREATE TABLE IF NOT EXISTS almox_matriz.fabricacao_det (id_fabricacao INT NOT NULL, id_colaborador INT NOT NULL, nome_colaborador VARCHAR(150),
  qtde_horas_servico DOUBLE NOT NULL DEFAULT 0, qtde_horas_fabricacao DOUBLE NOT NULL DEFAULT 0, valor_homem_hora DOUBLE NOT NULL DEFAULT 0,
  valor_total DOUBLE NOT NULL DEFAULT 0);
-- cancellations (fabrication, repair return, modPrincipal's CancelarEntrada / CancelarSaida)
CREATE TABLE IF NOT EXISTS almox_matriz.cancelamento (id INT AUTO_INCREMENT PRIMARY KEY, id_docto INT NOT NULL, tipo CHAR(1), tipo_movto CHAR(1),
  data DATE NULL, responsavel VARCHAR(100), motivo VARCHAR(255), id_usuario INT);
CREATE TABLE IF NOT EXISTS almox_matriz.estrutura_det (id INT NOT NULL, id_material INT NOT NULL);
ALTER TABLE almox_matriz.estrutura_det ADD COLUMN IF NOT EXISTS descricao VARCHAR(255), ADD COLUMN IF NOT EXISTS unidade VARCHAR(10),
  ADD COLUMN IF NOT EXISTS almox VARCHAR(5), ADD COLUMN IF NOT EXISTS uc INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS quantidade DOUBLE NOT NULL DEFAULT 0;
-- frmFabricacao and frmReparoRetorno insert entries without an id and read it back with LAST_INSERT_ID (explicit ids still fit)
ALTER TABLE almox_matriz.entrada MODIFY id INT NOT NULL AUTO_INCREMENT;
ALTER TABLE almox_matriz.entrada_det ADD COLUMN IF NOT EXISTS valor_fabricacao DOUBLE NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS uc INT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS id_transito INT NOT NULL DEFAULT 0;
ALTER TABLE almox_matriz.empresa ADD COLUMN IF NOT EXISTS uf CHAR(2) NULL;
-- menu sweep (Programação to Ajuda): the company's account map read by frmPesquisaContabilidade, the families read by CarregaFamilia
CREATE TABLE IF NOT EXISTS almox_matriz.plano_contas (id INT AUTO_INCREMENT PRIMARY KEY, almox VARCHAR(30), conta VARCHAR(30), regional INT,
  reduzida VARCHAR(30));
CREATE TABLE IF NOT EXISTS almox_matriz.familia (id INT NOT NULL PRIMARY KEY, descricao VARCHAR(100), controle_individual TINYINT NOT NULL DEFAULT 0);
ALTER TABLE almox_matriz.familia ADD COLUMN IF NOT EXISTS saldo_fisico TINYINT NOT NULL DEFAULT 0;
-- lists kept by Cadastros (frmCadastroTabela) that no other code reads: code and description
CREATE TABLE IF NOT EXISTS almox_matriz.`familia_subordem` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, descricao VARCHAR(100), id_familia INT, subordem VARCHAR(30));
CREATE TABLE IF NOT EXISTS almox_matriz.`marca` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, descricao VARCHAR(100));
CREATE TABLE IF NOT EXISTS almox_matriz.`orcamento_projeto_motivo` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, descricao VARCHAR(100));
CREATE TABLE IF NOT EXISTS almox_matriz.`orcamento_projeto_tipo` (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, descricao VARCHAR(100), tipo VARCHAR(10));
-- menu sweep (Cadastros, Movimentações, Compras, toolbar): the taxes of frmCadastroMaterialImposto and its log, the warehouse module flags read by CarregaAlmox_v2 and frmFechamentoDiario
CREATE TABLE IF NOT EXISTS almox_matriz.material_imposto (id INT AUTO_INCREMENT PRIMARY KEY, imposto VARCHAR(50),
  obra CHAR(1), manutencao CHAR(1), epi CHAR(1), imobilizado CHAR(1), despesa CHAR(1));
CREATE TABLE IF NOT EXISTS almox_matriz.material_imposto_log (id INT AUTO_INCREMENT PRIMARY KEY, id_material_imposto INT,
  usuario_atualizacao VARCHAR(50), data_atualizacao DATETIME);
ALTER TABLE almox_matriz.almox ADD COLUMN IF NOT EXISTS mod_almox TINYINT NOT NULL DEFAULT 1, ADD COLUMN IF NOT EXISTS mod_comp TINYINT NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS mod_serv TINYINT NOT NULL DEFAULT 1;
