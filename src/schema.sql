-- Databases, tables and rows that the program's SQL names. Loaded by scripts/db.sh; it may run
-- again on the same server, so every statement leaves what is already there.
CREATE DATABASE IF NOT EXISTS `medicao` CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS `almox` CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS `vida` CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS `fatd` CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS `nss` CHARACTER SET utf8mb4;
-- The company database: the connection's default, holding the unqualified tables.
CREATE DATABASE IF NOT EXISTS `med_exemplo` CHARACTER SET utf8mb4;

CREATE USER IF NOT EXISTS 'medicao'@'localhost' IDENTIFIED BY 'medicao';
CREATE USER IF NOT EXISTS 'medicao'@'127.0.0.1' IDENTIFIED BY 'medicao';
GRANT ALL PRIVILEGES ON *.* TO 'medicao'@'localhost';
GRANT ALL PRIVILEGES ON *.* TO 'medicao'@'127.0.0.1';

-- Users
CREATE TABLE IF NOT EXISTS `nss`.`usuarios` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `nome` VARCHAR(100) NOT NULL DEFAULT '',
  `login` VARCHAR(30) NOT NULL UNIQUE,
  `senha` VARCHAR(100) NOT NULL DEFAULT '',
  `perfil_menu` INT NULL,
  `administrador` TINYINT(1) NOT NULL DEFAULT 0
);
INSERT IGNORE INTO `nss`.`usuarios` (`id`, `nome`, `login`, `perfil_menu`, `administrador`) VALUES (1, 'Administrador', 'admin', 1, 1);

-- Catalogues of the medição database
CREATE TABLE IF NOT EXISTS `medicao`.`corrente` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(60) NOT NULL DEFAULT '',
  `corrente_minima` DOUBLE NULL,
  `corrente_maxima` DOUBLE NULL,
  `unidade` VARCHAR(5) NOT NULL DEFAULT '',
  `ativo` TINYINT(1) NOT NULL DEFAULT 1,
  `id_usuario` INT NULL,
  `data_hora_usuario` DATETIME NULL
);
CREATE TABLE IF NOT EXISTS `medicao`.`potencia` LIKE `medicao`.`corrente`;
ALTER TABLE `medicao`.`potencia` CHANGE COLUMN IF EXISTS `corrente_minima` `potencia_minima` DOUBLE NULL,
  CHANGE COLUMN IF EXISTS `corrente_maxima` `potencia_maxima` DOUBLE NULL;
CREATE TABLE IF NOT EXISTS `medicao`.`tensao` LIKE `medicao`.`corrente`;
ALTER TABLE `medicao`.`tensao` CHANGE COLUMN IF EXISTS `corrente_minima` `tensao_minima` DOUBLE NULL,
  CHANGE COLUMN IF EXISTS `corrente_maxima` `tensao_maxima` DOUBLE NULL;

-- A catalogue with a description, a short name, a sketch flag and an active flag.
CREATE TABLE IF NOT EXISTS `medicao`.`fabricante` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(100) NOT NULL DEFAULT '',
  `sigla` VARCHAR(20) NOT NULL DEFAULT '',
  `croqui` TINYINT(1) NOT NULL DEFAULT 1,
  `ativo` TINYINT(1) NOT NULL DEFAULT 1,
  `id_usuario` INT NULL,
  `data_hora_usuario` DATETIME NULL
);
CREATE TABLE IF NOT EXISTS `medicao`.`disjuntor` LIKE `medicao`.`fabricante`;
CREATE TABLE IF NOT EXISTS `medicao`.`ramal_formacao` LIKE `medicao`.`fabricante`;
CREATE TABLE IF NOT EXISTS `medicao`.`grandeza_medida` LIKE `medicao`.`fabricante`;
CREATE TABLE IF NOT EXISTS `medicao`.`ramal_isolacao` LIKE `medicao`.`fabricante`;
CREATE TABLE IF NOT EXISTS `medicao`.`local_instalacao` LIKE `medicao`.`fabricante`;
CREATE TABLE IF NOT EXISTS `medicao`.`ramal_material` LIKE `medicao`.`fabricante`;
CREATE TABLE IF NOT EXISTS `medicao`.`proprietario` LIKE `medicao`.`fabricante`;
CREATE TABLE IF NOT EXISTS `medicao`.`tipo_fase` LIKE `medicao`.`fabricante`;
CREATE TABLE IF NOT EXISTS `medicao`.`tipo_medidor` LIKE `medicao`.`fabricante`;
CREATE TABLE IF NOT EXISTS `medicao`.`tipo_padrao_medicao` LIKE `medicao`.`fabricante`;

-- Catalogues of the company database
CREATE TABLE IF NOT EXISTS `med_exemplo`.`ramal_tensao_isolacao` LIKE `medicao`.`fabricante`;
CREATE TABLE IF NOT EXISTS `med_exemplo`.`tipo_posto` LIKE `medicao`.`fabricante`;

-- frmRelacionamentoRegistros: the company, the settings and the pairs of tables linked to the
-- SGD system (stubs/SGD), with the link column of each catalogue.
CREATE TABLE IF NOT EXISTS `med_exemplo`.`empresa` (`id_empresa` INT NOT NULL PRIMARY KEY);
ALTER TABLE `med_exemplo`.`empresa` ADD COLUMN IF NOT EXISTS `sigla` VARCHAR(20) NULL;
INSERT IGNORE INTO `med_exemplo`.`empresa` (`id_empresa`, `sigla`) VALUES (1, 'EXEMPLO');
CREATE TABLE IF NOT EXISTS `med_exemplo`.`configuracoes` (`id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE `med_exemplo`.`configuracoes` ADD COLUMN IF NOT EXISTS `nome` VARCHAR(100) NOT NULL DEFAULT '';
ALTER TABLE `med_exemplo`.`configuracoes` ADD COLUMN IF NOT EXISTS `tipo` VARCHAR(20) NOT NULL DEFAULT '';
ALTER TABLE `med_exemplo`.`configuracoes` ADD COLUMN IF NOT EXISTS `valor` VARCHAR(255) NULL;
ALTER TABLE `med_exemplo`.`configuracoes` ADD COLUMN IF NOT EXISTS `valor_padrao` VARCHAR(255) NULL;
ALTER TABLE `med_exemplo`.`configuracoes` ADD COLUMN IF NOT EXISTS `descricao` VARCHAR(100) NOT NULL DEFAULT '';
ALTER TABLE `med_exemplo`.`configuracoes` ADD COLUMN IF NOT EXISTS `nivel` INT NOT NULL DEFAULT 0;
ALTER TABLE `med_exemplo`.`configuracoes` ADD COLUMN IF NOT EXISTS `usuario` VARCHAR(30) NOT NULL DEFAULT '';
ALTER TABLE `med_exemplo`.`configuracoes` ADD COLUMN IF NOT EXISTS `computador` VARCHAR(60) NOT NULL DEFAULT '';
ALTER TABLE `med_exemplo`.`configuracoes` ADD UNIQUE KEY IF NOT EXISTS `nome_usuario_computador` (`nome`, `usuario`, `computador`);
CREATE TABLE IF NOT EXISTS `med_exemplo`.`importacao_tabelas_cabos` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `table_sgd` VARCHAR(60) NULL,
  `column_sgd` VARCHAR(60) NULL,
  `table_prodist` VARCHAR(60) NULL UNIQUE,
  `column_prodist` VARCHAR(60) NULL,
  `database_prodist` VARCHAR(60) NULL
);
INSERT IGNORE INTO `med_exemplo`.`importacao_tabelas_cabos` (`table_sgd`, `column_sgd`, `table_prodist`, `column_prodist`, `database_prodist`) VALUES
  ('MATERIAL_CABO', 'NUMID', 'ramal_material', 'id_gis', 'medicao'),
  ('FORMACAO_CABO', 'NUMID', 'ramal_formacao', 'id_gis', 'medicao'),
  ('ISOLACAO_CABO', 'NUMID', 'ramal_isolacao', 'id_gis', 'medicao');
ALTER TABLE `medicao`.`ramal_material` ADD COLUMN IF NOT EXISTS `id_gis` VARCHAR(20) NULL;
ALTER TABLE `medicao`.`ramal_formacao` ADD COLUMN IF NOT EXISTS `id_gis` VARCHAR(20) NULL;
ALTER TABLE `medicao`.`ramal_isolacao` ADD COLUMN IF NOT EXISTS `id_gis` VARCHAR(20) NULL;

-- frmCadastroRamal (service connection register) and PesquisarUC
CREATE TABLE IF NOT EXISTS `almox`.`unidade` (
  `id` VARCHAR(10) NOT NULL PRIMARY KEY,
  `descricao` VARCHAR(60) NOT NULL DEFAULT ''
);
INSERT IGNORE INTO `almox`.`unidade` (`id`, `descricao`) VALUES ('M', 'METRO'), ('UN', 'UNIDADE');
CREATE TABLE IF NOT EXISTS `almox`.`material` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `descricao` VARCHAR(100) NOT NULL DEFAULT '',
  `unidade` VARCHAR(10) NOT NULL DEFAULT ''
);
CREATE TABLE IF NOT EXISTS `vida`.`material` (
  `id` INT NOT NULL PRIMARY KEY,
  `tipo_uc` VARCHAR(20) NULL, `tipo_uc_descricao` VARCHAR(100) NULL,
  `tipo_bem` VARCHAR(20) NULL, `tipo_bem_descricao` VARCHAR(100) NULL,
  `a2` VARCHAR(20) NULL, `a2_descricao` VARCHAR(100) NULL,
  `a3` VARCHAR(20) NULL, `a3_descricao` VARCHAR(100) NULL,
  `a4` VARCHAR(20) NULL, `a4_descricao` VARCHAR(100) NULL,
  `a5` VARCHAR(20) NULL, `a5_descricao` VARCHAR(100) NULL,
  `a6` VARCHAR(20) NULL, `a6_descricao` VARCHAR(100) NULL,
  `uar` VARCHAR(20) NULL, `uar_descricao` VARCHAR(100) NULL,
  `tipo_uc2` VARCHAR(20) NULL, `tipo_uc2_descricao` VARCHAR(100) NULL,
  `tipo_uc3` VARCHAR(20) NULL, `tipo_uc3_descricao` VARCHAR(100) NULL
);
ALTER TABLE `medicao`.`ramal_formacao` ADD COLUMN IF NOT EXISTS `quantidade` DOUBLE NULL;
CREATE TABLE IF NOT EXISTS `medicao`.`ramal` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `fase_a` TINYINT NOT NULL DEFAULT 0,
  `fase_b` TINYINT NOT NULL DEFAULT 0,
  `fase_c` TINYINT NOT NULL DEFAULT 0,
  `fase_n` TINYINT NOT NULL DEFAULT 0,
  `particular` TINYINT NOT NULL DEFAULT 0,
  `tipo_ligacao` CHAR(1) NOT NULL DEFAULT 'A',
  `id_almox` INT NULL,
  `descricao_almox` VARCHAR(100) NOT NULL DEFAULT '',
  `comprimento` DOUBLE NULL,
  `quantidade` DOUBLE NULL,
  `unidade` VARCHAR(10) NULL,
  `data_servico` DATE NULL,
  `data_desativacao` DATE NULL,
  `id_formacao` INT NOT NULL DEFAULT 0,
  `descricao_formacao` VARCHAR(100) NOT NULL DEFAULT '',
  `quantidade_formacao` DOUBLE NOT NULL DEFAULT 0,
  `situacao` CHAR(1) NOT NULL DEFAULT 'N',
  `ativo` TINYINT NOT NULL DEFAULT 1,
  `id_usuario` INT NULL,
  `data_hora_usuario` DATETIME NULL
);
CREATE TABLE IF NOT EXISTS `fatd`.`uc` (`id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE `fatd`.`uc` ADD COLUMN IF NOT EXISTS `nome` VARCHAR(100) NOT NULL DEFAULT '';
ALTER TABLE `fatd`.`uc` ADD COLUMN IF NOT EXISTS `zlc` VARCHAR(20) NOT NULL DEFAULT '';
ALTER TABLE `fatd`.`uc` ADD COLUMN IF NOT EXISTS `endereco` VARCHAR(150) NOT NULL DEFAULT '';
ALTER TABLE `fatd`.`uc` ADD COLUMN IF NOT EXISTS `sequencia` INT NULL;
ALTER TABLE `fatd`.`uc` ADD COLUMN IF NOT EXISTS `rota` INT NULL;
ALTER TABLE `fatd`.`uc` ADD COLUMN IF NOT EXISTS `grupo` INT NULL;
CREATE TABLE IF NOT EXISTS `med_exemplo`.`uc` (`id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `zlc` VARCHAR(20) NOT NULL DEFAULT '';
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `nome` VARCHAR(100) NOT NULL DEFAULT '';
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `id_ramal` INT NULL;

-- frmRelSaldoMedidor (meter balance report): the company for the report header, the consumer
-- units, meters and service orders it reads, and its staging table.
ALTER TABLE `med_exemplo`.`empresa` ADD COLUMN IF NOT EXISTS `nome` VARCHAR(100) NOT NULL DEFAULT '';
UPDATE `med_exemplo`.`empresa` SET `nome` = 'Empresa Exemplo' WHERE `id_empresa` = 1 AND `nome` = '';
CREATE TABLE IF NOT EXISTS `med_exemplo`.`uc` (`id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `id_medidor` INT NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `regiao` VARCHAR(50) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `grupo` VARCHAR(20) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `tipo_fase` VARCHAR(20) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `tensao` VARCHAR(20) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `situacao` VARCHAR(20) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `data_ligacao` DATE NULL;
CREATE TABLE IF NOT EXISTS `medicao`.`medidor` (`id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `numero` VARCHAR(30) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `id_tipo_medidor` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `descricao_tipo_medidor` VARCHAR(100) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `id_tipo_fase` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `descricao_tipo_fase` VARCHAR(100) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `situacao` VARCHAR(1) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `id_fabricante` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `descricao_fabricante` VARCHAR(100) NULL;
CREATE TABLE IF NOT EXISTS `med_exemplo`.`os` (`id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE `med_exemplo`.`os` ADD COLUMN IF NOT EXISTS `id_sub` INT NOT NULL DEFAULT 0;
ALTER TABLE `med_exemplo`.`os` ADD COLUMN IF NOT EXISTS `sequencia_os` INT NULL;
ALTER TABLE `med_exemplo`.`os` ADD COLUMN IF NOT EXISTS `id_class_comercial` VARCHAR(20) NULL;
ALTER TABLE `med_exemplo`.`os` ADD COLUMN IF NOT EXISTS `descr_class_comercial` VARCHAR(100) NULL;
ALTER TABLE `med_exemplo`.`os` ADD COLUMN IF NOT EXISTS `nome` VARCHAR(100) NULL;
ALTER TABLE `med_exemplo`.`os` ADD COLUMN IF NOT EXISTS `id_medidor` INT NULL;
ALTER TABLE `med_exemplo`.`os` ADD COLUMN IF NOT EXISTS `medidor_numero` VARCHAR(30) NULL;
ALTER TABLE `med_exemplo`.`os` ADD COLUMN IF NOT EXISTS `data_conclusao` DATE NULL;
ALTER TABLE `med_exemplo`.`os` ADD COLUMN IF NOT EXISTS `data_cancelamento` DATE NULL;
CREATE TABLE IF NOT EXISTS `med_exemplo`.`os_conclusao` (`id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE `med_exemplo`.`os_conclusao` ADD COLUMN IF NOT EXISTS `id_sub` INT NOT NULL DEFAULT 0;
ALTER TABLE `med_exemplo`.`os_conclusao` ADD COLUMN IF NOT EXISTS `id_medidor` INT NULL;
ALTER TABLE `med_exemplo`.`os_conclusao` ADD COLUMN IF NOT EXISTS `medidor_numero` VARCHAR(30) NULL;
CREATE TABLE IF NOT EXISTS `med_exemplo`.`temp_rel_medidor` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `sequencia_os` INT NULL,
  `id_medidor` INT NULL,
  `numero` VARCHAR(30) NULL,
  `regiao` VARCHAR(50) NULL,
  `grupo` VARCHAR(20) NULL,
  `id_tipo_medidor` INT NULL,
  `descricao_tipo_medidor` VARCHAR(100) NULL,
  `situacao` VARCHAR(20) NULL,
  `tipo_fase` VARCHAR(20) NULL,
  `tensao` VARCHAR(20) NULL,
  `id_fabricante` INT NULL,
  `descricao_fabricante` VARCHAR(100) NULL,
  `data_referencia` DATE NULL,
  `quantidade` DOUBLE NULL
);

-- frmCadastroUsuarios: the users' last access, the menu profiles, the systems, the companies
-- each user may open in each system, and the tracking of what each user did.
ALTER TABLE `nss`.`usuarios` ADD COLUMN IF NOT EXISTS `ultimo_acesso` DATETIME NULL;
CREATE TABLE IF NOT EXISTS `nss`.`permissao_menu` (
  `id_permissao` INT NOT NULL PRIMARY KEY,
  `descricao` VARCHAR(60) NOT NULL DEFAULT ''
);
INSERT IGNORE INTO `nss`.`permissao_menu` VALUES (1, 'Administrador'), (2, 'Operador'), (3, 'Consulta');
CREATE TABLE IF NOT EXISTS `nss`.`sistemas` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `nome` VARCHAR(60) NOT NULL DEFAULT '',
  `prefixo_tabelas` VARCHAR(10) NOT NULL UNIQUE
);
INSERT IGNORE INTO `nss`.`sistemas` (`nome`, `prefixo_tabelas`) VALUES ('Medição', 'med_');
CREATE TABLE IF NOT EXISTS `nss`.`usuarios_empresas` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `id_usuario` INT NOT NULL,
  `empresa` VARCHAR(60) NOT NULL,
  `id_sistema` INT NOT NULL,
  `id_permissao` TINYINT(1) NOT NULL DEFAULT 0
);
CREATE TABLE IF NOT EXISTS `nss`.`rastreamento` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `id_usuario` INT NULL,
  `data_hora` DATETIME NOT NULL,
  `descricao` VARCHAR(255) NOT NULL DEFAULT ''
);

-- frmCadastroMedidor, frmCadastroMedidorNovo, frmCadastroTransformador
CREATE TABLE IF NOT EXISTS `medicao`.`medidor` (`id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `id_almox` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `modelo` VARCHAR(60) NOT NULL DEFAULT '';
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `data_aquisicao` DATE NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `data_instalacao` DATE NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `data_fabricacao` DATE NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `data_desativacao` DATE NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `fase_ligacao` VARCHAR(4) NOT NULL DEFAULT '';
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `numero_digitos` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `ativo` TINYINT(1) NOT NULL DEFAULT 1;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `id_tipo_medidor_almox` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `descricao_tipo_medidor_almox` VARCHAR(200) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `id_transformador` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `descricao_transformador` VARCHAR(200) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `descricao_tipo_grandeza_medida` VARCHAR(100) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `id_tipo_padrao_medicao` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `descricao_tipo_padrao_medicao` VARCHAR(100) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `id_disjuntor` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `descricao_disjuntor` VARCHAR(100) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `id_tensao` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `descricao_tensao` VARCHAR(60) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `id_corrente` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `descricao_corrente` VARCHAR(60) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `tipo_medicao` CHAR(1) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `const_kvarh` DOUBLE NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `const_kvarh_fp` DOUBLE NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `const_kvarh_p` DOUBLE NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `const_kw` DOUBLE NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `const_kw_fp` DOUBLE NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `const_kw_p` DOUBLE NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `const_kwh` DOUBLE NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `const_kwh_fp` DOUBLE NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `const_kwh_p` DOUBLE NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `observacoes` TEXT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `observacoes_rtf` MEDIUMTEXT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `id_usuario` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `data_hora_usuario` DATETIME NULL;

CREATE TABLE IF NOT EXISTS `medicao`.`transformador` (`id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `id_almox` INT NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `ativo` TINYINT(1) NOT NULL DEFAULT 1;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `descricao_almox` VARCHAR(200) NOT NULL DEFAULT '';
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `numero_serie` VARCHAR(40) NOT NULL DEFAULT '';
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `modelo` VARCHAR(60) NOT NULL DEFAULT '';
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `id_distrito` INT NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `descricao_distrito` VARCHAR(200) NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `id_local` INT NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `descricao_local` VARCHAR(100) NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `id_fabricante` INT NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `descricao_fabricante` VARCHAR(100) NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `descricao_tipo_ligacao` VARCHAR(30) NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `id_proprietario` INT NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `descricao_proprietario` VARCHAR(100) NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `fase_a` TINYINT(1) NOT NULL DEFAULT 0;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `fase_b` TINYINT(1) NOT NULL DEFAULT 0;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `fase_c` TINYINT(1) NOT NULL DEFAULT 0;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `fase_n` TINYINT(1) NOT NULL DEFAULT 0;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `id_potencia` INT NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `descricao_potencia` VARCHAR(60) NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `unidade_potencia` VARCHAR(5) NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `potencia` DOUBLE NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `reatancia` DOUBLE NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `impendancia` DOUBLE NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `perda_ferro` DOUBLE NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `perda_cobre` DOUBLE NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `descricao_tap` VARCHAR(130) NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `id_tap_primario` INT NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `descricao_tap_primario` VARCHAR(60) NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `tensao_min_tap_primario` DOUBLE NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `tensao_max_tap_primario` DOUBLE NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `unidade_tap_primario` VARCHAR(5) NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `id_tap_secundario` INT NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `descricao_tap_secundario` VARCHAR(60) NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `tensao_min_tap_secundario` DOUBLE NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `tensao_max_tap_secundario` DOUBLE NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `unidade_tap_secundario` VARCHAR(5) NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `id_classe_tensao` INT NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `descricao_classe_tensao` VARCHAR(60) NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `classe_tensao` DOUBLE NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `classe_inicial` DOUBLE NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `classe_final` DOUBLE NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `data_fabricacao` DATE NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `data_compra` DATE NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `id_usuario` INT NULL;
ALTER TABLE `medicao`.`transformador` ADD COLUMN IF NOT EXISTS `data_hora_usuario` DATETIME NULL;

-- The consumer unit a meter is linked to (uc.id_medidor), as the meter register shows it.
CREATE TABLE IF NOT EXISTS `med_exemplo`.`uc` (`id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `rota` INT NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `sequencia` INT NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `classe` VARCHAR(10) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `subclasse` VARCHAR(100) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `endereco` VARCHAR(150) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `numero` VARCHAR(10) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `cep` VARCHAR(8) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `complemento` VARCHAR(60) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `bairro` VARCHAR(60) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `distrito` VARCHAR(60) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `municipio` VARCHAR(60) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `uf` CHAR(2) NULL;

-- Rows written by SalvarAuditoria.
CREATE TABLE IF NOT EXISTS `medicao`.`auditoria` (
  `id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  `tabela` VARCHAR(100) NOT NULL,
  `id_registro` INT NOT NULL,
  `operacao` CHAR(1) NOT NULL,
  `id_ordem_servico` INT NOT NULL DEFAULT 0,
  `id_uc` INT NOT NULL DEFAULT 0,
  `observacao` TEXT NULL,
  `dados` MEDIUMTEXT NULL,
  `id_usuario` INT NULL,
  `data_hora` DATETIME NULL
);

-- Situations (the meter register's refresh button) and the Almox meter types.
-- Keyed by the letter that the meter's situacao keeps, as the designer's list gives it.
CREATE TABLE IF NOT EXISTS `medicao`.`situacao` LIKE `medicao`.`fabricante`;
ALTER TABLE `medicao`.`situacao` MODIFY `id` CHAR(1) NOT NULL;
INSERT IGNORE INTO `medicao`.`situacao` (`id`, `descricao`, `sigla`) VALUES ('A', 'Almox', 'A'), ('V', 'Em Curso', 'V'), ('I', 'Imobilizado', 'I'), ('R', 'Reparo', 'R'), ('S', 'Sucata', 'S');
CREATE TABLE IF NOT EXISTS `medicao`.`tipo_medidor_almox` (`id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE `medicao`.`tipo_medidor_almox` ADD COLUMN IF NOT EXISTS `id_almox` INT NULL,
  ADD COLUMN IF NOT EXISTS `descricao_almox` VARCHAR(200) NULL, ADD COLUMN IF NOT EXISTS `numero` VARCHAR(30) NULL,
  ADD COLUMN IF NOT EXISTS `modelo` VARCHAR(60) NULL, ADD COLUMN IF NOT EXISTS `fase_ligacao` VARCHAR(4) NULL,
  ADD COLUMN IF NOT EXISTS `numero_digitos` INT NULL, ADD COLUMN IF NOT EXISTS `ativo` TINYINT(1) NOT NULL DEFAULT 1,
  ADD COLUMN IF NOT EXISTS `id_tipo_medidor` INT NULL, ADD COLUMN IF NOT EXISTS `descricao_tipo_medidor` VARCHAR(100) NULL,
  ADD COLUMN IF NOT EXISTS `id_tipo_fase` INT NULL, ADD COLUMN IF NOT EXISTS `descricao_tipo_fase` VARCHAR(100) NULL,
  ADD COLUMN IF NOT EXISTS `descricao_tipo_grandeza_medida` VARCHAR(100) NULL,
  ADD COLUMN IF NOT EXISTS `id_tensao` INT NULL, ADD COLUMN IF NOT EXISTS `descricao_tensao` VARCHAR(60) NULL,
  ADD COLUMN IF NOT EXISTS `id_corrente` INT NULL, ADD COLUMN IF NOT EXISTS `descricao_corrente` VARCHAR(60) NULL,
  ADD COLUMN IF NOT EXISTS `tipo_medicao` CHAR(1) NULL, ADD COLUMN IF NOT EXISTS `id_tipo_padrao_medicao` INT NULL,
  ADD COLUMN IF NOT EXISTS `descricao_tipo_padrao_medicao` VARCHAR(100) NULL;

-- Almox materials and the company's districts (kept by other systems).
CREATE TABLE IF NOT EXISTS `almox`.`material` (`id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE `almox`.`material` ADD COLUMN IF NOT EXISTS `descricao` VARCHAR(200) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS `unidade` VARCHAR(10) NOT NULL DEFAULT '';
CREATE TABLE IF NOT EXISTS `med_exemplo`.`logra_distrito` (`id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE `med_exemplo`.`logra_distrito` ADD COLUMN IF NOT EXISTS `descricao` VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS `descricao_municipio` VARCHAR(100) NOT NULL DEFAULT '', ADD COLUMN IF NOT EXISTS `descricao_uf` CHAR(2) NOT NULL DEFAULT '';
INSERT IGNORE INTO `med_exemplo`.`logra_distrito` (`id`, `descricao`, `descricao_municipio`, `descricao_uf`) VALUES (1, 'SEDE', 'MUNICIPIO EXEMPLO', 'SP');
-- The transformer's save reads `potencia` and `tensao` from the connection's database.
CREATE OR REPLACE VIEW `med_exemplo`.`potencia` AS SELECT * FROM `medicao`.`potencia`;
CREATE OR REPLACE VIEW `med_exemplo`.`tensao` AS SELECT * FROM `medicao`.`tensao`;
