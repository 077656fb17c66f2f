#!/usr/bin/env bash
# Cria o banco veltatia e os logins padrão do programa (ConectaBanco e cBancoDados) num MariaDB
# já em execução em 127.0.0.1, e carrega schema.sql, data.sql e municipios.sql. Pode ser executado mais de uma vez.
# O servidor precisa de lower_case_table_names=1 (o código escreve VendaC, Clientes, Empresas...).
# MYSQL troca o cliente/administrador usado (padrão: mysql -u root, pelo socket local).
set -euo pipefail
cd "$(dirname "$0")"
MYSQL=${MYSQL:-"mysql -u root"}

if [ "$($MYSQL -N -e 'SELECT @@lower_case_table_names')" != "1" ]; then
    echo "setup.sh: o MariaDB precisa ser iniciado com --lower-case-table-names=1" >&2
    exit 1
fi

$MYSQL <<'SQL'
SET GLOBAL sql_mode = 'NO_ENGINE_SUBSTITUTION';
-- sem Id NULL no SHOW COLLATION (agrupamentos uca1400 do MariaDB 10.10+), que o MySql.Data 6.9 lê ao conectar
SET GLOBAL old_mode = 'UTF8_IS_UTF8MB3,NO_NULL_COLLATION_IDS';
CREATE DATABASE IF NOT EXISTS veltatia CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'usuarioweb'@'localhost' IDENTIFIED BY '<DB_PASSWORD>';
CREATE USER IF NOT EXISTS 'usuarioweb'@'127.0.0.1' IDENTIFIED BY '<DB_PASSWORD>';
CREATE USER IF NOT EXISTS 'appdbuser'@'localhost' IDENTIFIED BY 'YOUR_DB_PASSWORD';
CREATE USER IF NOT EXISTS 'appdbuser'@'127.0.0.1' IDENTIFIED BY 'YOUR_DB_PASSWORD';
GRANT ALL PRIVILEGES ON veltatia.* TO 'usuarioweb'@'localhost', 'usuarioweb'@'127.0.0.1', 'appdbuser'@'localhost', 'appdbuser'@'127.0.0.1';
-- o login que "Enviar dados" passa ao mysqldump (f_MenuVeltaTia: usuário e senha na ordem em que o código os passa);
-- o -x dele (FLUSH TABLES WITH READ LOCK) pede RELOAD
CREATE USER IF NOT EXISTS '<DB_PASSWORD>'@'localhost' IDENTIFIED BY '<DB_USER>';
CREATE USER IF NOT EXISTS '<DB_PASSWORD>'@'127.0.0.1' IDENTIFIED BY '<DB_USER>';
GRANT ALL PRIVILEGES ON veltatia.* TO '<DB_PASSWORD>'@'localhost', '<DB_PASSWORD>'@'127.0.0.1';
GRANT RELOAD ON *.* TO '<DB_PASSWORD>'@'localhost', '<DB_PASSWORD>'@'127.0.0.1';
FLUSH PRIVILEGES;
SQL

$MYSQL veltatia < schema.sql
$MYSQL veltatia < data.sql
$MYSQL veltatia < municipios.sql
echo "setup.sh: banco veltatia pronto"
