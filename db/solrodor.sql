-- The directory database of Main's grid (columns bind by DataPropertyName). The same schema serves
-- the local database (setting "Local") and the online one (setting "Online").
CREATE TABLE IF NOT EXISTS sites (
  Site_ID INT AUTO_INCREMENT PRIMARY KEY,
  Url VARCHAR(255) NOT NULL,
  Cat VARCHAR(100),
  Type VARCHAR(50),
  Prank INT,
  Arank INT,
  AddON DATETIME
);
