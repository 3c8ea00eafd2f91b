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

-- frmCadastroMedidor, frmCadastroMedidorNovo, frmCadastroTransformador
CREATE TABLE IF NOT EXISTS `medicao`.`medidor` (`id` INT NOT NULL AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `id_almox` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `numero` VARCHAR(30) NOT NULL DEFAULT '';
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
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `id_tipo_medidor` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `descricao_tipo_medidor` VARCHAR(100) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `id_transformador` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `descricao_transformador` VARCHAR(200) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `id_tipo_fase` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `descricao_tipo_fase` VARCHAR(100) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `descricao_tipo_grandeza_medida` VARCHAR(100) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `id_tipo_padrao_medicao` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `descricao_tipo_padrao_medicao` VARCHAR(100) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `id_fabricante` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `descricao_fabricante` VARCHAR(100) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `id_disjuntor` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `descricao_disjuntor` VARCHAR(100) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `id_tensao` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `descricao_tensao` VARCHAR(60) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `id_corrente` INT NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `descricao_corrente` VARCHAR(60) NULL;
ALTER TABLE `medicao`.`medidor` ADD COLUMN IF NOT EXISTS `situacao` CHAR(1) NULL;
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
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `id_medidor` INT NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `zlc` VARCHAR(11) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `rota` INT NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `sequencia` INT NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `grupo` VARCHAR(5) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `classe` VARCHAR(10) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `subclasse` VARCHAR(100) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `nome` VARCHAR(100) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `endereco` VARCHAR(150) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `numero` VARCHAR(10) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `cep` VARCHAR(8) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `complemento` VARCHAR(60) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `bairro` VARCHAR(60) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `distrito` VARCHAR(60) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `municipio` VARCHAR(60) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `uf` CHAR(2) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `tipo_fase` VARCHAR(30) NULL;
ALTER TABLE `med_exemplo`.`uc` ADD COLUMN IF NOT EXISTS `situacao` VARCHAR(30) NULL;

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
CREATE TABLE IF NOT EXISTS `medicao`.`situacao` LIKE `medicao`.`fabricante`;
INSERT IGNORE INTO `medicao`.`situacao` (`id`, `descricao`, `sigla`) VALUES (1, 'ALMOX', 'A'), (2, 'EM CURSO', 'V'), (3, 'IMOBILIZADO', 'I'), (4, 'REPARO', 'R'), (5, 'SUCATA', 'S');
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
