-- Schema of the backend's MariaDB database, which the program also reads directly (Conexion.Con).
CREATE TABLE perfil (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  nombre VARCHAR(50) NOT NULL
);

CREATE TABLE users (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  name VARCHAR(100) NOT NULL,
  email VARCHAR(100) NOT NULL,
  password VARCHAR(100) NOT NULL,
  perfil_id INT NOT NULL,
  estatus INT NOT NULL DEFAULT 1,
  reportes INT NOT NULL DEFAULT 0,
  remember_token VARCHAR(100),
  users_id INT,
  serial VARCHAR(50),
  created_at DATETIME,
  updated_at DATETIME
);

CREATE TABLE clave_especial (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  clave VARCHAR(100)
);

CREATE TABLE configuracion (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  msg INT NOT NULL,
  imagen INT NOT NULL
);

CREATE TABLE loterias (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  nombre VARCHAR(100) NOT NULL,
  estatus INT NOT NULL DEFAULT 1,
  premios VARCHAR(100),
  signo INT NOT NULL DEFAULT 0,
  triple INT NOT NULL DEFAULT 0,
  created_at DATETIME,
  updated_at DATETIME
);

CREATE TABLE users_loterias (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  loterias_id INT NOT NULL,
  users_id INT NOT NULL
);

CREATE TABLE animalitos (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  loterias_id INT NOT NULL,
  numero VARCHAR(3) NOT NULL,
  nombre VARCHAR(50) NOT NULL,
  imagen VARCHAR(100),
  color VARCHAR(20),
  created_at DATETIME,
  updated_at DATETIME
);

CREATE TABLE sorteos (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  sorteo VARCHAR(5) NOT NULL,
  mostrar VARCHAR(50) NOT NULL,
  loterias_id INT NOT NULL,
  estatus INT NOT NULL DEFAULT 1,
  created_at DATETIME,
  updated_at DATETIME
);

CREATE TABLE signo (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  nombre VARCHAR(50) NOT NULL
);

CREATE TABLE parametros (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  users_id INT,
  loterias_id INT,
  comision DECIMAL(12,2),
  premio DECIMAL(12,2),
  monto_limite DECIMAL(12,2),
  impresora VARCHAR(100),
  encabezado VARCHAR(100),
  mensaje1 VARCHAR(100),
  mensaje2 VARCHAR(100),
  mensaje3 VARCHAR(100),
  created_at DATETIME,
  updated_at DATETIME
);

CREATE TABLE tasa (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  monto DECIMAL(12,2) NOT NULL,
  users_id INT NOT NULL,
  created_at DATETIME,
  updated_at DATETIME
);

CREATE TABLE premios (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  nombre VARCHAR(100) NOT NULL,
  loterias_id INT NOT NULL,
  users_id INT NOT NULL,
  monto DECIMAL(12,2) NOT NULL,
  numero_especial VARCHAR(3),
  premio_numero_especial DECIMAL(12,2),
  premio_tripleta DECIMAL(12,2),
  monto_aproximacion DECIMAL(12,2),
  monto_terminal DECIMAL(12,2),
  premio_aproximacion INT NOT NULL DEFAULT 0,
  premio_terminal INT NOT NULL DEFAULT 0
);

CREATE TABLE tickets (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  numero INT NOT NULL,
  estatus INT NOT NULL,
  users_id INT NOT NULL,
  total DECIMAL(12,2) NOT NULL,
  pagado INT NOT NULL DEFAULT 0,
  serial BIGINT NOT NULL,
  dolar INT NOT NULL DEFAULT 0,
  tasa DECIMAL(12,2) NOT NULL,
  tripleta INT NOT NULL DEFAULT 0,
  created_at DATETIME,
  updated_at DATETIME
);

CREATE TABLE detalle_tickets (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  tickets_id INT NOT NULL,
  loterias_id INT NOT NULL,
  animalitos_id INT NOT NULL,
  numeros VARCHAR(20),
  sorteos_id INT NOT NULL,
  monto DECIMAL(12,2) NOT NULL,
  estatus INT NOT NULL,
  signo_id INT NOT NULL DEFAULT 0,
  aproximacion INT NOT NULL DEFAULT 0,
  terminal INT NOT NULL DEFAULT 0,
  created_at DATETIME,
  updated_at DATETIME
);
