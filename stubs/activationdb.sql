-- Stand-in for the vendor's activation server (MariaDB): the tables that Activation.StateUP and
-- FrmActivation's queries name. It holds no purchase, so it refuses every licence; Basic (Free)
-- registers itself through FrmActivation's own insert.
CREATE TABLE IF NOT EXISTS versions (
  id INT PRIMARY KEY
);
-- StateUP closes its reader only when a row comes back.
INSERT IGNORE INTO versions (id) VALUES (1);

CREATE TABLE IF NOT EXISTS ca_activation (
  id INT AUTO_INCREMENT PRIMARY KEY,
  activation VARCHAR(64),
  Product_Id VARCHAR(10) NOT NULL,
  Version_Id VARCHAR(10) NOT NULL,
  type_status INT,
  Status TINYINT NOT NULL DEFAULT 0,
  Purchase_Status TINYINT NOT NULL DEFAULT 0,
  purchase_update TINYINT NOT NULL DEFAULT 0,
  Exp_Value TINYINT NOT NULL DEFAULT 0,
  Computer_Id VARCHAR(64) NOT NULL DEFAULT '0',
  MacAddress VARCHAR(32) NOT NULL DEFAULT '0',
  Ip_address VARCHAR(45),
  user_email VARCHAR(255) NOT NULL,
  date_created DATETIME,
  Support_F DATETIME,
  Support_E DATETIME
);
