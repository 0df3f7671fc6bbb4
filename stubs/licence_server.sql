-- Stand-in schema of the vendor's registration and licence server (MariaDB). It always refuses:
-- the serial table stays empty, and nothing writes into it.
-- MariaDB 10.10+ lists collations without ids, which MySql.Data cannot read; this mode gives them ids.
SET GLOBAL old_mode = 'NO_NULL_COLLATION_IDS';
CREATE DATABASE IF NOT EXISTS soltera_licenze;
CREATE USER IF NOT EXISTS 'soltera_reg'@'localhost' IDENTIFIED BY '12rhL1bG1RkW';
CREATE USER IF NOT EXISTS 'soltera_reg'@'127.0.0.1' IDENTIFIED BY '12rhL1bG1RkW';
GRANT SELECT, INSERT ON soltera_licenze.* TO 'soltera_reg'@'localhost';
GRANT SELECT, INSERT ON soltera_licenze.* TO 'soltera_reg'@'127.0.0.1';
USE soltera_licenze;
CREATE TABLE IF NOT EXISTS customers (id INT AUTO_INCREMENT PRIMARY KEY, customer_company VARCHAR(200),
  customer_fn VARCHAR(100), customer_ln VARCHAR(100), customer_country VARCHAR(100), email VARCHAR(200),
  serial_lynk VARCHAR(500), rooms_request SMALLINT, trial VARCHAR(500));
CREATE TABLE IF NOT EXISTS serial (serial_lynk VARCHAR(500) PRIMARY KEY, activation VARCHAR(1000));
