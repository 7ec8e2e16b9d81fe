-- Tables of the valrolio MySQL store, with the columns that the md* jobs of valrolio
-- (valrolio.mdListaCtaCte.vb, valrolioConexion.vb) read and write. Load into an empty database.

CREATE TABLE sms (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  texto TEXT,
  origen VARCHAR(100),
  destino VARCHAR(100),
  tipodestino INT,
  estado SMALLINT NOT NULL DEFAULT 0
);

-- mdsmsConsultar reads the messages that mdsmsInsertar stores in sms through this name.
CREATE VIEW smsaenviar AS
  SELECT id, texto, origen, destino, tipodestino, estado FROM sms;

CREATE TABLE vinculo (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  url TEXT,
  area VARCHAR(100),
  codigo CHAR(4),
  subcodigo CHAR(4),
  nombre VARCHAR(255),
  autorizado INT
);

CREATE TABLE listactacte (
  identificador VARCHAR(100) NOT NULL,
  userid INT NOT NULL,
  empresa INT,
  fecha DATETIME,
  fecha2 DATETIME,
  comprobante VARCHAR(100),
  referencia VARCHAR(255),
  detalle VARCHAR(255),
  total DECIMAL(15,2)
);

CREATE TABLE archivo (
  userid INT NOT NULL,
  identificador VARCHAR(100) NOT NULL,
  empresa INT,
  archivo LONGTEXT
);
