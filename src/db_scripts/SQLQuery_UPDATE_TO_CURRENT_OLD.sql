-- SQLQuery_UPDATE_TO_CURRENT_OLD.sql
-- Baze poslovnih godina prije 2014. nemaju zapis verzije (mod_DATABASE_OLD.mod_database_old_DATABASE_CHECK_VERSION).
-- Skripta im daje tablicu SYS_VERSION s najnizom verzijom (1.0.0), pa ih redovna provjera verzije vidi kao starije
-- od programa i azurira ih kao i ostale (SQLQuery_UPDATE_TO_CURRENT.sql dodaje tablice i stupce koji nedostaju).
-- Dijeli se na retcima GO; ponovno izvodenje nista ne mijenja.
CREATE TABLE IF NOT EXISTS SYS_VERSION (
  syvs_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  syvs_nr_1 INT NULL,
  syvs_nr_2 INT NULL,
  syvs_nr_3 INT NULL
);
INSERT INTO SYS_VERSION (syvs_nr_1, syvs_nr_2, syvs_nr_3) SELECT 1, 0, 0 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM SYS_VERSION);
