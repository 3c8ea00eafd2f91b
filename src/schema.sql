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
