-- SQLQuery_CREATE_STORED_PROCEDURES.sql
-- Sve procedure koje program poziva (cls_db_DATABASE*.vb; ugovori: shared/ref/procs.tsv, shared/ref/db.md 1).
-- Dijalekt MariaDB kroz zamjenu za SQL Server (stubs/SqlServer/README.md): parametar @x je p_x, izostavljeni
-- parametar stize kao NULL i procedura sama postavlja zadanu vrijednost (IFNULL), izlazni parametri su INOUT,
-- @Stavke_DTable je privremena tablica Stavke_DTable (COMMENT '@Stavke_DTable udt_X').
-- Skripta se dijeli na retcima GO: jedna procedura po dijelu. Procedure odjeljka idu izmedu njegovih oznaka
-- (retci komentara "== section ==" / "== end section =="), svaka zavrsava retkom GO.
-- Svaka procedura dodana ovdje dodaje se i u SQLQuery_DROP_ALL_PROCEDURES.sql.
-- Tablice i stupci: SQLQuery_CREATE_TABLES.sql (imena kao u shared/ref/db.md 3, osim: administratori su u
-- SYS_ADMINISTRATOR; GRUPE_TOUCH_SCREEN_ARTIKLI ima stupce gt_id_fk, ar_id_fk, gt_ar_order). Okidaci na RACUN_ZAGLAVLJE
-- i RACUN_STAVKE ne dopustaju brisanje racuna ni izmjenu vec upisanog broja, vremena, kase, djelatnika, placanja i
-- iznosa (prazno polje se smije popuniti); na SYS_ADMINISTRATOR ne dopustaju brisanje zadnjeg administratora.
--
-- == section: master data (Osnovno_*) [db-master] ==
-- == end section: master data ==
--
-- == section: warehouse (Skladiste_*) [db-warehouse] ==
-- == end section: warehouse ==
--
-- == section: sales, reviews, reports, management (Djelatnik_*, Pregledi_*, Izvjesca_*, Management_*, xxx_Custom_*) [db-sales] ==
-- == end section: sales, reviews, reports, management ==
--
-- == section: system and service (System_*, Servis_*) [db-schema] ==

-- System_DATABASE_REINDEX: ponovno gradi tablice i njihove indekse (ALTER TABLE ... FORCE).
CREATE OR REPLACE PROCEDURE System_DATABASE_REINDEX()
BEGIN
  DECLARE v_done INT DEFAULT 0;
  DECLARE v_table VARCHAR(64);
  DECLARE c_tables CURSOR FOR
    SELECT TABLE_NAME FROM information_schema.TABLES
    WHERE TABLE_SCHEMA = DATABASE() AND TABLE_TYPE = 'BASE TABLE' AND TABLE_NAME NOT LIKE 'udt\_%';
  DECLARE CONTINUE HANDLER FOR NOT FOUND SET v_done = 1;
  OPEN c_tables;
  read_loop: LOOP
    FETCH c_tables INTO v_table;
    IF v_done = 1 THEN
      LEAVE read_loop;
    END IF;
    EXECUTE IMMEDIATE CONCAT('ALTER TABLE `', REPLACE(v_table, '`', '``'), '` FORCE');
  END LOOP;
  CLOSE c_tables;
END
GO
CREATE OR REPLACE PROCEDURE System_Get_ARTIKAL_KATEGORIJA()
BEGIN
  SELECT syak_id_pk, syak_name FROM SYS_ARTIKAL_KATEGORIJA ORDER BY syak_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE System_Get_PRINTERI()
BEGIN
  SELECT sypr_id_pk, sypr_name, sypr_N, sypr_B1, sypr_B2, sypr_cntr_text_normal, sypr_cntr_text_bold_1,
         sypr_cntr_text_bold_2, sypr_cntr_ladica, sypr_cntr_rezac
  FROM SYS_PRINTERI ORDER BY sypr_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE System_Get_SYS_JMJ()
BEGIN
  SELECT sy_jmj_id_pk, sy_jmj_name FROM SYS_JMJ ORDER BY sy_jmj_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE System_Get_SYS_VERSION()
BEGIN
  SELECT syvs_nr_1, syvs_nr_2, syvs_nr_3 FROM SYS_VERSION ORDER BY syvs_id_pk LIMIT 1;
END
GO
-- System_TEST_DATABASE: @RetIznos = broj redaka verzije (baza je ispravna ako se moze procitati).
CREATE OR REPLACE PROCEDURE System_TEST_DATABASE(INOUT p_RetIznos INT)
BEGIN
  SET p_RetIznos = (SELECT COUNT(*) FROM SYS_VERSION);
END
GO
CREATE OR REPLACE PROCEDURE System_Update_SYS_VERSION(IN p_syvs_nr_1 INT, IN p_syvs_nr_2 INT, IN p_syvs_nr_3 INT)
BEGIN
  IF EXISTS (SELECT 1 FROM SYS_VERSION) THEN
    UPDATE SYS_VERSION SET syvs_nr_1 = p_syvs_nr_1, syvs_nr_2 = p_syvs_nr_2, syvs_nr_3 = p_syvs_nr_3;
  ELSE
    INSERT INTO SYS_VERSION (syvs_nr_1, syvs_nr_2, syvs_nr_3) VALUES (p_syvs_nr_1, p_syvs_nr_2, p_syvs_nr_3);
  END IF;
END
GO
CREATE OR REPLACE PROCEDURE Servis_Delete_ACTIVITY_LOG(IN p_ac_id_pk INT)
BEGIN
  DELETE FROM ACTIVITY_LOG WHERE ac_id_pk = p_ac_id_pk;
END
GO
-- Servis_Delete_ACTIVITY_LOG_PERIOD: brise zapise od prvog do zadnjeg dana razdoblja, ukljucivo.
CREATE OR REPLACE PROCEDURE Servis_Delete_ACTIVITY_LOG_PERIOD(IN p_day_start DATETIME, IN p_day_end DATETIME)
BEGIN
  DELETE FROM ACTIVITY_LOG
  WHERE ac_time >= DATE(p_day_start) AND ac_time < DATE(p_day_end) + INTERVAL 1 DAY;
END
GO
CREATE OR REPLACE PROCEDURE Servis_Delete_ADMINISTRATOR(IN p_adm_id_pk INT)
BEGIN
  DELETE FROM SYS_ADMINISTRATOR WHERE adm_id_pk = p_adm_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Servis_Delete_DNEVNI_POLOG(IN p_dp_id_pk INT)
BEGIN
  DELETE FROM DNEVNI_POLOG WHERE dp_id_pk = p_dp_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Servis_Delete_KASA(IN p_ks_id_pk INT)
BEGIN
  DELETE FROM KASE WHERE ks_id_pk = p_ks_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Servis_Get_ACTIVITY_LOG(IN p_date_start DATETIME, IN p_date_end DATETIME)
BEGIN
  SELECT ac_id_pk, ac_time, ac_korisnik, ac_action, ac_description
  FROM ACTIVITY_LOG
  WHERE ac_time >= p_date_start AND ac_time <= p_date_end
  ORDER BY ac_time DESC, ac_id_pk DESC;
END
GO
CREATE OR REPLACE PROCEDURE Servis_Get_ADMINISTRATORS()
BEGIN
  SELECT adm_id_pk, adm_name, adm_password, adm_rf_id FROM SYS_ADMINISTRATOR ORDER BY adm_id_pk;
END
GO
-- Servis_Get_DNEVNI_POLOG_BY_NADNEVAK: polog radnog dana (nadnevak bez vremena).
CREATE OR REPLACE PROCEDURE Servis_Get_DNEVNI_POLOG_BY_NADNEVAK(IN p_dp_vrijeme DATETIME)
BEGIN
  SELECT dp_id_pk, dp_vrijeme, dp_iznos
  FROM DNEVNI_POLOG
  WHERE dp_vrijeme >= DATE(p_dp_vrijeme) AND dp_vrijeme < DATE(p_dp_vrijeme) + INTERVAL 1 DAY
  ORDER BY dp_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Servis_Get_DNEVNI_POLOG_LIST_ALL()
BEGIN
  SELECT dp_id_pk, dp_vrijeme, dp_iznos FROM DNEVNI_POLOG ORDER BY dp_vrijeme DESC, dp_id_pk DESC;
END
GO
CREATE OR REPLACE PROCEDURE Servis_Get_KASE()
BEGIN
  SELECT ks_id_pk, ks_name, ks_description FROM KASE ORDER BY ks_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Servis_Insert_ACTIVITY_LOG(IN p_ac_time DATETIME, IN p_ac_korisnik VARCHAR(50),
    IN p_ac_action VARCHAR(50), IN p_ac_description VARCHAR(100))
BEGIN
  SET p_ac_time = IFNULL(p_ac_time, NOW());
  INSERT INTO ACTIVITY_LOG (ac_time, ac_korisnik, ac_action, ac_description)
  VALUES (p_ac_time, p_ac_korisnik, p_ac_action, p_ac_description);
  SELECT LAST_INSERT_ID() AS ac_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Servis_Insert_ADMINISTRATOR(IN p_adm_name VARCHAR(50), IN p_adm_password INT, IN p_adm_rf_id VARCHAR(25))
BEGIN
  INSERT INTO SYS_ADMINISTRATOR (adm_name, adm_password, adm_rf_id) VALUES (p_adm_name, p_adm_password, p_adm_rf_id);
  SELECT LAST_INSERT_ID() AS adm_id_pk;
END
GO
-- Servis_Insert_DNEVNI_POLOG: jedan polog po radnom danu. Automatski polog se upisuje pri svakom pokretanju i
-- svakih sat vremena (frm_MAIN), pa postojeci polog dana ostaje; vraca id pologa tog dana.
CREATE OR REPLACE PROCEDURE Servis_Insert_DNEVNI_POLOG(IN p_dp_vrijeme DATETIME, IN p_dp_iznos DECIMAL(18,2))
BEGIN
  DECLARE v_id INT DEFAULT NULL;
  SET p_dp_vrijeme = IFNULL(p_dp_vrijeme, CURDATE());
  SET v_id = (SELECT dp_id_pk FROM DNEVNI_POLOG
              WHERE dp_vrijeme >= DATE(p_dp_vrijeme) AND dp_vrijeme < DATE(p_dp_vrijeme) + INTERVAL 1 DAY
              ORDER BY dp_id_pk LIMIT 1);
  IF v_id IS NULL THEN
    INSERT INTO DNEVNI_POLOG (dp_vrijeme, dp_iznos) VALUES (p_dp_vrijeme, IFNULL(p_dp_iznos, 0));
    SET v_id = LAST_INSERT_ID();
  END IF;
  SELECT v_id AS dp_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Servis_Insert_KASA(IN p_ks_name VARCHAR(20), IN p_ks_description VARCHAR(50))
BEGIN
  INSERT INTO KASE (ks_name, ks_description) VALUES (p_ks_name, p_ks_description);
  SELECT LAST_INSERT_ID() AS ks_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Servis_Update_ADMINISTRATOR(IN p_adm_id_pk INT, IN p_adm_name VARCHAR(50), IN p_adm_password INT,
    IN p_adm_rf_id VARCHAR(25))
BEGIN
  UPDATE SYS_ADMINISTRATOR SET adm_name = p_adm_name, adm_password = p_adm_password, adm_rf_id = p_adm_rf_id
  WHERE adm_id_pk = p_adm_id_pk;
END
GO
-- Servis_Update_DNEVNI_POLOG: mijenja iznos pologa radnog dana; vraca njegov id (nista ako dan nema polog).
CREATE OR REPLACE PROCEDURE Servis_Update_DNEVNI_POLOG(IN p_dp_vrijeme DATETIME, IN p_dp_iznos DECIMAL(18,2))
BEGIN
  DECLARE v_id INT DEFAULT NULL;
  SET v_id = (SELECT dp_id_pk FROM DNEVNI_POLOG
              WHERE dp_vrijeme >= DATE(p_dp_vrijeme) AND dp_vrijeme < DATE(p_dp_vrijeme) + INTERVAL 1 DAY
              ORDER BY dp_id_pk LIMIT 1);
  IF v_id IS NOT NULL THEN
    UPDATE DNEVNI_POLOG SET dp_iznos = IFNULL(p_dp_iznos, 0) WHERE dp_id_pk = v_id;
    SELECT v_id AS dp_id_pk;
  END IF;
END
GO
CREATE OR REPLACE PROCEDURE Servis_Update_KASA(IN p_ks_id_pk INT, IN p_ks_name VARCHAR(20), IN p_ks_description VARCHAR(50))
BEGIN
  UPDATE KASE SET ks_name = p_ks_name, ks_description = p_ks_description WHERE ks_id_pk = p_ks_id_pk;
END
-- == end section: system and service ==
