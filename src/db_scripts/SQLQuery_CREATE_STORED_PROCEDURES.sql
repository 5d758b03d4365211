-- SQLQuery_CREATE_STORED_PROCEDURES.sql
-- Sve procedure koje program poziva (cls_db_DATABASE*.vb).
-- Dijalekt MariaDB kroz zamjenu za SQL Server (stubs/SqlServer/README.md): parametar @x je p_x, izostavljeni
-- parametar stize kao NULL i procedura sama postavlja zadanu vrijednost (IFNULL), izlazni parametri su INOUT,
-- @Stavke_DTable je privremena tablica Stavke_DTable (COMMENT '@Stavke_DTable udt_X').
-- Skripta se dijeli na retcima GO: jedna procedura po dijelu. Procedure odjeljka idu izmedu njegovih oznaka
-- (retci komentara "== section ==" / "== end section =="), svaka zavrsava retkom GO.
-- Svaka procedura dodana ovdje dodaje se i u SQLQuery_DROP_ALL_PROCEDURES.sql.
-- Tablice i stupci: SQLQuery_CREATE_TABLES.sql (administratori su u
-- SYS_ADMINISTRATOR; GRUPE_TOUCH_SCREEN_ARTIKLI ima stupce gt_id_fk, ar_id_fk, gt_ar_order). Okidaci na RACUN_ZAGLAVLJE
-- i RACUN_STAVKE ne dopustaju brisanje racuna ni izmjenu vec upisanog broja, vremena, kase, djelatnika, placanja i
-- iznosa (prazno polje se smije popuniti); na SYS_ADMINISTRATOR ne dopustaju brisanje zadnjeg administratora.
--
-- == section: master data (Osnovno_*) ==
-- Osnovni podaci: artikli (i dodatni bar kodovi, KPD sifra), grupe artikala, grupe PDV-a, touch screen grupe i
-- njihovi artikli, djelatnici, dobavljaci, tvrtke, osobe (narucitelji), mjesta otpreme, nacini placanja.
-- Liste: filter koji pozivatelj ne posalje stize kao NULL i tada ne filtrira. Unos vraca novi kljuc kao prvi
-- stupac prvog retka (ExecuteScalar), nacin placanja kroz @RetVal. Dvostruki naziv/sifra odbijaju ogranicenja
-- UQ_* tablica (mod_public_Get_DBase_ErrorMessage prepoznaje njihova imena).
-- DeleteInfo: dokumenti koji jos koriste zapis, jedan redak po vrsti dokumenta (Dokument, Broj), samo vrste
-- s Broj > 0. Prva tablica: kod djelatnika, dobavljaca, tvrtki, osoba, mjesta otpreme, grupa PDV-a i artikala
-- brisanje se odbija (frm_Osn_DELETE_Error); kod grupa artikala i touch screen grupa pita se (frm_Osn_DELETE_Ask),
-- a brisanje grupe ih odvaja od artikala. Artikal ima i drugu tablicu: touch screen grupe u kojima je (pita se).
-- Brisanje zapisa koji koriste dokumenti odbija i sama procedura porukom "REFERENCE constraint", kao
-- ogranicenje stranog kljuca (mod_public_Get_DBase_ErrorMessage).

-- ARTIKLI
CREATE OR REPLACE PROCEDURE Osnovno_Get_ARTIKLI(IN p_ar_barcode VARCHAR(30), IN p_ar_sifra VARCHAR(15), IN p_ar_id_pk INT,
    IN p_ar_kat_id_fk INT, IN p_ar_grupa_fk INT, IN p_ar_is_active_DA BOOLEAN, IN p_ar_is_active_NE BOOLEAN)
BEGIN
  SET p_ar_is_active_DA = IFNULL(p_ar_is_active_DA, 0);
  SET p_ar_is_active_NE = IFNULL(p_ar_is_active_NE, 0);
  SELECT a.ar_id_pk, a.ar_sifra, a.ar_kpd_sifra, a.ar_barcode, a.ar_naziv, a.ar_jmj, a.ar_pdv_fk, a.ar_cijena_vpc,
         a.ar_cijena_mpc_1, a.ar_cijena_mpc_2, a.ar_cijena_mpc_3, a.ar_min_kol, a.ar_grupa_fk, a.ar_povratna_naknada,
         a.ar_description, a.ar_color_index, a.ar_size_index, a.ar_is_active, a.ar_kat_id_fk, a.ar_kalo,
         CASE WHEN a.ar_is_active = 1 THEN 'DA' ELSE 'NE' END AS ar_is_active_str,
         ga.ga_name, g.gpdv_id_pk, g.gpdv_name, g.gpdv_postotak, g.gpdv_type, g.gpdv_text_porezne_obveze, k.syak_name
  FROM ARTIKLI a
    LEFT JOIN GRUPE_ARTIKALA ga ON ga.ga_id_pk = a.ar_grupa_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = a.ar_pdv_fk
    LEFT JOIN SYS_ARTIKAL_KATEGORIJA k ON k.syak_id_pk = a.ar_kat_id_fk
  WHERE (p_ar_barcode IS NULL OR a.ar_barcode = p_ar_barcode)
    AND (p_ar_sifra IS NULL OR a.ar_sifra = p_ar_sifra)
    AND (p_ar_id_pk IS NULL OR a.ar_id_pk = p_ar_id_pk)
    AND (p_ar_kat_id_fk IS NULL OR a.ar_kat_id_fk = p_ar_kat_id_fk)
    AND (p_ar_grupa_fk IS NULL OR a.ar_grupa_fk = p_ar_grupa_fk)
    AND (p_ar_is_active_DA = 0 OR a.ar_is_active = 1)
    AND (p_ar_is_active_NE = 0 OR IFNULL(a.ar_is_active, 0) = 0)
  ORDER BY a.ar_naziv, a.ar_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Insert_ARTIKLI(IN p_ar_sifra VARCHAR(15), IN p_ar_kpd_sifra VARCHAR(10),
    IN p_ar_barcode VARCHAR(30), IN p_ar_naziv VARCHAR(50), IN p_ar_jmj VARCHAR(5), IN p_ar_pdv_fk INT,
    IN p_ar_cijena_vpc DECIMAL(18,2), IN p_ar_cijena_mpc_1 DECIMAL(18,2), IN p_ar_cijena_mpc_2 DECIMAL(18,2),
    IN p_ar_cijena_mpc_3 DECIMAL(18,2), IN p_ar_min_kol DECIMAL(18,2), IN p_ar_grupa_fk INT,
    IN p_ar_povratna_naknada DECIMAL(18,2), IN p_ar_description VARCHAR(300), IN p_ar_color_index INT,
    IN p_ar_size_index INT, IN p_ar_is_active BOOLEAN, IN p_ar_kat_id_fk INT, IN p_ar_kalo INT)
BEGIN
  INSERT INTO ARTIKLI (ar_sifra, ar_kpd_sifra, ar_barcode, ar_naziv, ar_jmj, ar_pdv_fk, ar_cijena_vpc, ar_cijena_mpc_1,
      ar_cijena_mpc_2, ar_cijena_mpc_3, ar_min_kol, ar_grupa_fk, ar_povratna_naknada, ar_description, ar_color_index,
      ar_size_index, ar_is_active, ar_kat_id_fk, ar_kalo)
  VALUES (p_ar_sifra, p_ar_kpd_sifra, p_ar_barcode, p_ar_naziv, p_ar_jmj, p_ar_pdv_fk, p_ar_cijena_vpc, p_ar_cijena_mpc_1,
      p_ar_cijena_mpc_2, p_ar_cijena_mpc_3, p_ar_min_kol, p_ar_grupa_fk, p_ar_povratna_naknada, p_ar_description,
      p_ar_color_index, p_ar_size_index, p_ar_is_active, p_ar_kat_id_fk, p_ar_kalo);
  SELECT LAST_INSERT_ID() AS ar_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Update_ARTIKLI(IN p_ar_id_pk INT, IN p_ar_sifra VARCHAR(15), IN p_ar_kpd_sifra VARCHAR(10),
    IN p_ar_barcode VARCHAR(30), IN p_ar_naziv VARCHAR(50), IN p_ar_jmj VARCHAR(5), IN p_ar_pdv_fk INT,
    IN p_ar_cijena_vpc DECIMAL(18,2), IN p_ar_cijena_mpc_1 DECIMAL(18,2), IN p_ar_cijena_mpc_2 DECIMAL(18,2),
    IN p_ar_cijena_mpc_3 DECIMAL(18,2), IN p_ar_min_kol DECIMAL(18,2), IN p_ar_grupa_fk INT,
    IN p_ar_povratna_naknada DECIMAL(18,2), IN p_ar_description VARCHAR(300), IN p_ar_color_index INT,
    IN p_ar_size_index INT, IN p_ar_is_active BOOLEAN, IN p_ar_kat_id_fk INT, IN p_ar_kalo INT)
BEGIN
  UPDATE ARTIKLI SET ar_sifra = p_ar_sifra, ar_kpd_sifra = p_ar_kpd_sifra, ar_barcode = p_ar_barcode, ar_naziv = p_ar_naziv,
      ar_jmj = p_ar_jmj, ar_pdv_fk = p_ar_pdv_fk, ar_cijena_vpc = p_ar_cijena_vpc, ar_cijena_mpc_1 = p_ar_cijena_mpc_1,
      ar_cijena_mpc_2 = p_ar_cijena_mpc_2, ar_cijena_mpc_3 = p_ar_cijena_mpc_3, ar_min_kol = p_ar_min_kol,
      ar_grupa_fk = p_ar_grupa_fk, ar_povratna_naknada = p_ar_povratna_naknada, ar_description = p_ar_description,
      ar_color_index = p_ar_color_index, ar_size_index = p_ar_size_index, ar_is_active = p_ar_is_active,
      ar_kat_id_fk = p_ar_kat_id_fk, ar_kalo = p_ar_kalo
  WHERE ar_id_pk = p_ar_id_pk;
END
GO
-- Osnovno_Update_ARTIKLI_CIJENA: nova grupa PDV-a, VPC i MPC 1 jednog artikla (izmjena cijena).
CREATE OR REPLACE PROCEDURE Osnovno_Update_ARTIKLI_CIJENA(IN p_ar_id_pk INT, IN p_ar_pdv_fk INT,
    IN p_ar_cijena_vpc DECIMAL(18,2), IN p_ar_cijena_mpc_1 DECIMAL(18,2))
BEGIN
  UPDATE ARTIKLI SET ar_pdv_fk = p_ar_pdv_fk, ar_cijena_vpc = p_ar_cijena_vpc, ar_cijena_mpc_1 = p_ar_cijena_mpc_1
  WHERE ar_id_pk = p_ar_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Update_ARTIKLI_KPD_SIFRA(IN p_ar_id_pk INT, IN p_ar_kpd_sifra VARCHAR(10))
BEGIN
  UPDATE ARTIKLI SET ar_kpd_sifra = p_ar_kpd_sifra WHERE ar_id_pk = p_ar_id_pk;
END
GO
-- Osnovno_Update_ARTIKLI_PDV_GRUPA: svi artikli grupe PDV-a @ar_pdv_fk_current prelaze u @ar_pdv_fk_new.
CREATE OR REPLACE PROCEDURE Osnovno_Update_ARTIKLI_PDV_GRUPA(IN p_ar_pdv_fk_current INT, IN p_ar_pdv_fk_new INT)
BEGIN
  UPDATE ARTIKLI SET ar_pdv_fk = p_ar_pdv_fk_new WHERE ar_pdv_fk = p_ar_pdv_fk_current;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_DeleteInfo_ARTIKLI(IN p_ar_id_pk INT)
BEGIN
  SELECT Dokument, Broj FROM (
    SELECT 1 AS Redoslijed, 'Raèuni' AS Dokument, COUNT(DISTINCT rs_racun_id_fk) AS Broj
      FROM RACUN_STAVKE WHERE rs_artikal_id_fk = p_ar_id_pk
    UNION ALL SELECT 2, 'Ponude', COUNT(DISTINCT pns_ponuda_id_fk) FROM PONUDA_STAVKE WHERE pns_artikal_id_fk = p_ar_id_pk
    UNION ALL SELECT 3, 'Primke', COUNT(DISTINCT ps_pr_id_fk) FROM PRIMKA_STAVKE WHERE ps_ar_id_fk = p_ar_id_pk
    UNION ALL SELECT 4, 'Izdatnice', COUNT(DISTINCT is_iz_id_fk) FROM IZDATNICA_STAVKE WHERE is_ar_id_fk = p_ar_id_pk
    UNION ALL SELECT 5, 'Inventure', COUNT(DISTINCT is_iz_id_fk) FROM INVENTURA_STAVKE WHERE is_ar_id_fk = p_ar_id_pk
    UNION ALL SELECT 6, 'Promjene cijena', COUNT(DISTINCT pcs_pcz_id_fk) FROM PROMJENA_CIJENE_STAVKE WHERE pcs_ar_id_fk = p_ar_id_pk
    UNION ALL SELECT 7, 'Narudžbenice', COUNT(DISTINCT ns_nz_id_fk) FROM NARUDZBENICA_STAVKE WHERE ns_artikal_id_fk = p_ar_id_pk
    UNION ALL SELECT 8, 'Poèetno stanje', COUNT(*) FROM POCETNO_STANJE WHERE ps_ar_id_fk = p_ar_id_pk
  ) d WHERE Broj > 0 ORDER BY Redoslijed;
  SELECT Dokument, Broj FROM (
    SELECT 'Touch screen grupe' AS Dokument, COUNT(*) AS Broj FROM GRUPE_TOUCH_SCREEN_ARTIKLI WHERE ar_id_fk = p_ar_id_pk
  ) d WHERE Broj > 0;
END
GO
-- Osnovno_Delete_ARTIKLI: brise artikal s njegovim dodatnim bar kodovima i mjestima u touch screen grupama.
CREATE OR REPLACE PROCEDURE Osnovno_Delete_ARTIKLI(IN p_ar_id_pk INT)
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  IF EXISTS (SELECT 1 FROM RACUN_STAVKE WHERE rs_artikal_id_fk = p_ar_id_pk)
      OR EXISTS (SELECT 1 FROM PONUDA_STAVKE WHERE pns_artikal_id_fk = p_ar_id_pk)
      OR EXISTS (SELECT 1 FROM PRIMKA_STAVKE WHERE ps_ar_id_fk = p_ar_id_pk)
      OR EXISTS (SELECT 1 FROM IZDATNICA_STAVKE WHERE is_ar_id_fk = p_ar_id_pk)
      OR EXISTS (SELECT 1 FROM INVENTURA_STAVKE WHERE is_ar_id_fk = p_ar_id_pk)
      OR EXISTS (SELECT 1 FROM PROMJENA_CIJENE_STAVKE WHERE pcs_ar_id_fk = p_ar_id_pk)
      OR EXISTS (SELECT 1 FROM NARUDZBENICA_STAVKE WHERE ns_artikal_id_fk = p_ar_id_pk)
      OR EXISTS (SELECT 1 FROM POCETNO_STANJE WHERE ps_ar_id_fk = p_ar_id_pk) THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Osnovno_Delete_ARTIKLI: REFERENCE constraint - artikal koriste dokumenti.';
  END IF;
  START TRANSACTION;
  DELETE FROM ARTIKLI_BAR_KODOVI WHERE arbk_ar_id_fk = CAST(p_ar_id_pk AS CHAR);
  DELETE FROM GRUPE_TOUCH_SCREEN_ARTIKLI WHERE ar_id_fk = p_ar_id_pk;
  DELETE FROM ARTIKLI WHERE ar_id_pk = p_ar_id_pk;
  COMMIT;
END
GO
-- Dodatni bar kodovi artikla: lista artikla (@ar_id_pk) ili trazenje po bar kodu (@arbk_ar_barcode), s nazivom
-- artikla kojem bar kod pripada.
CREATE OR REPLACE PROCEDURE Osnovno_Get_ARTIKLI_BAR_KODOVI_LISTA(IN p_ar_id_pk INT, IN p_arbk_ar_barcode VARCHAR(30))
BEGIN
  SELECT b.arbk_id_pk, b.arbk_ar_id_fk, b.arbk_ar_barcode, a.ar_naziv
  FROM ARTIKLI_BAR_KODOVI b
    LEFT JOIN ARTIKLI a ON a.ar_id_pk = b.arbk_ar_id_fk
  WHERE (p_ar_id_pk IS NULL OR b.arbk_ar_id_fk = CAST(p_ar_id_pk AS CHAR))
    AND (p_arbk_ar_barcode IS NULL OR b.arbk_ar_barcode = p_arbk_ar_barcode)
  ORDER BY b.arbk_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Insert_ARTIKLI_BARKOD(IN p_arbk_ar_id_fk VARCHAR(15), IN p_arbk_ar_barcode VARCHAR(30))
BEGIN
  INSERT INTO ARTIKLI_BAR_KODOVI (arbk_ar_id_fk, arbk_ar_barcode) VALUES (p_arbk_ar_id_fk, p_arbk_ar_barcode);
  SELECT LAST_INSERT_ID() AS arbk_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Delete_ARTIKLI_BAR_KODOVI_ALL(IN p_arbk_ar_id_fk INT)
BEGIN
  DELETE FROM ARTIKLI_BAR_KODOVI WHERE arbk_ar_id_fk = CAST(p_arbk_ar_id_fk AS CHAR);
END
GO

-- GRUPE ARTIKALA
CREATE OR REPLACE PROCEDURE Osnovno_Get_GRUPE_ARTIKALA()
BEGIN
  SELECT ga_id_pk, ga_name, ga_order_index FROM GRUPE_ARTIKALA ORDER BY ga_order_index, ga_name;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Insert_GRUPE_ARTIKALA(IN p_ga_name VARCHAR(20), IN p_ga_order_index INT)
BEGIN
  INSERT INTO GRUPE_ARTIKALA (ga_name, ga_order_index) VALUES (p_ga_name, p_ga_order_index);
  SELECT LAST_INSERT_ID() AS ga_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Update_GRUPE_ARTIKALA(IN p_ga_id_pk INT, IN p_ga_name VARCHAR(20), IN p_ga_order_index INT)
BEGIN
  UPDATE GRUPE_ARTIKALA SET ga_name = p_ga_name, ga_order_index = p_ga_order_index WHERE ga_id_pk = p_ga_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_DeleteInfo_GRUPE_ARTIKALA(IN p_ga_id_pk INT)
BEGIN
  SELECT Dokument, Broj FROM (
    SELECT 'Artikli' AS Dokument, COUNT(*) AS Broj FROM ARTIKLI WHERE ar_grupa_fk = p_ga_id_pk
  ) d WHERE Broj > 0;
END
GO
-- Osnovno_Delete_GRUPE_ARTIKALA: artikli grupe ostaju bez grupe.
CREATE OR REPLACE PROCEDURE Osnovno_Delete_GRUPE_ARTIKALA(IN p_ga_id_pk INT)
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  UPDATE ARTIKLI SET ar_grupa_fk = NULL WHERE ar_grupa_fk = p_ga_id_pk;
  DELETE FROM GRUPE_ARTIKALA WHERE ga_id_pk = p_ga_id_pk;
  COMMIT;
END
GO

-- GRUPE PDV
CREATE OR REPLACE PROCEDURE Osnovno_Get_GRUPE_PDV()
BEGIN
  SELECT gpdv_id_pk, gpdv_name, gpdv_postotak, gpdv_type, gpdv_text_porezne_obveze FROM GRUPE_PDV ORDER BY gpdv_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Insert_GRUPE_PDV(IN p_gpdv_name VARCHAR(20), IN p_gpdv_postotak DECIMAL(9,2),
    IN p_gpdv_type INT, IN p_gpdv_text_porezne_obveze VARCHAR(150))
BEGIN
  INSERT INTO GRUPE_PDV (gpdv_name, gpdv_postotak, gpdv_type, gpdv_text_porezne_obveze)
  VALUES (p_gpdv_name, p_gpdv_postotak, p_gpdv_type, p_gpdv_text_porezne_obveze);
  SELECT LAST_INSERT_ID() AS gpdv_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Update_GRUPE_PDV(IN p_gpdv_id_pk INT, IN p_gpdv_name VARCHAR(20), IN p_gpdv_postotak DECIMAL(9,2),
    IN p_gpdv_type INT, IN p_gpdv_text_porezne_obveze VARCHAR(150))
BEGIN
  UPDATE GRUPE_PDV SET gpdv_name = p_gpdv_name, gpdv_postotak = p_gpdv_postotak, gpdv_type = p_gpdv_type,
      gpdv_text_porezne_obveze = p_gpdv_text_porezne_obveze
  WHERE gpdv_id_pk = p_gpdv_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_DeleteInfo_GRUPE_PDV(IN p_gpdv_id_pk INT)
BEGIN
  SELECT Dokument, Broj FROM (
    SELECT 1 AS Redoslijed, 'Artikli' AS Dokument, COUNT(*) AS Broj FROM ARTIKLI WHERE ar_pdv_fk = p_gpdv_id_pk
    UNION ALL SELECT 2, 'Raèuni', COUNT(DISTINCT rs_racun_id_fk) FROM RACUN_STAVKE WHERE rs_gpdv_id_fk = p_gpdv_id_pk
    UNION ALL SELECT 3, 'Ponude', COUNT(DISTINCT pns_ponuda_id_fk) FROM PONUDA_STAVKE WHERE pns_gpdv_id_fk = p_gpdv_id_pk
    UNION ALL SELECT 4, 'Primke', COUNT(DISTINCT ps_pr_id_fk) FROM PRIMKA_STAVKE
      WHERE ps_ar_pdv_id_fk = p_gpdv_id_pk OR ps_old_pdv_id_fk = p_gpdv_id_pk OR ps_calc_pdv_id_fk = p_gpdv_id_pk
    UNION ALL SELECT 5, 'Izdatnice', COUNT(DISTINCT is_iz_id_fk) FROM IZDATNICA_STAVKE WHERE is_pdv_id_fk = p_gpdv_id_pk
    UNION ALL SELECT 6, 'Inventure', COUNT(DISTINCT is_iz_id_fk) FROM INVENTURA_STAVKE WHERE is_pdv_id_fk = p_gpdv_id_pk
    UNION ALL SELECT 7, 'Promjene cijena', COUNT(DISTINCT pcs_pcz_id_fk) FROM PROMJENA_CIJENE_STAVKE
      WHERE pcs_ar_old_pdv_id = p_gpdv_id_pk OR pcs_ar_new_pdv_id = p_gpdv_id_pk
    UNION ALL SELECT 8, 'Poèetno stanje', COUNT(*) FROM POCETNO_STANJE WHERE ps_pdv_id_fk = p_gpdv_id_pk
  ) d WHERE Broj > 0 ORDER BY Redoslijed;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Delete_GRUPE_PDV(IN p_gpdv_id_pk INT)
BEGIN
  IF EXISTS (SELECT 1 FROM ARTIKLI WHERE ar_pdv_fk = p_gpdv_id_pk)
      OR EXISTS (SELECT 1 FROM RACUN_STAVKE WHERE rs_gpdv_id_fk = p_gpdv_id_pk)
      OR EXISTS (SELECT 1 FROM PONUDA_STAVKE WHERE pns_gpdv_id_fk = p_gpdv_id_pk)
      OR EXISTS (SELECT 1 FROM PRIMKA_STAVKE
                 WHERE ps_ar_pdv_id_fk = p_gpdv_id_pk OR ps_old_pdv_id_fk = p_gpdv_id_pk OR ps_calc_pdv_id_fk = p_gpdv_id_pk)
      OR EXISTS (SELECT 1 FROM IZDATNICA_STAVKE WHERE is_pdv_id_fk = p_gpdv_id_pk)
      OR EXISTS (SELECT 1 FROM INVENTURA_STAVKE WHERE is_pdv_id_fk = p_gpdv_id_pk)
      OR EXISTS (SELECT 1 FROM PROMJENA_CIJENE_STAVKE WHERE pcs_ar_old_pdv_id = p_gpdv_id_pk OR pcs_ar_new_pdv_id = p_gpdv_id_pk)
      OR EXISTS (SELECT 1 FROM POCETNO_STANJE WHERE ps_pdv_id_fk = p_gpdv_id_pk) THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Osnovno_Delete_GRUPE_PDV: REFERENCE constraint - grupu PDV-a koriste artikli ili dokumenti.';
  END IF;
  DELETE FROM GRUPE_PDV WHERE gpdv_id_pk = p_gpdv_id_pk;
END
GO

-- TOUCH SCREEN GRUPE (GRUPE_TOUCH_SCREEN) i njihovi artikli (GRUPE_TOUCH_SCREEN_ARTIKLI)
-- Osnovno_Get_GRUPE_TOUCH_SCREEN_ARTIKLI: grupe, zatim artikli grupa (@ar_is_active: samo aktivni artikli).
CREATE OR REPLACE PROCEDURE Osnovno_Get_GRUPE_TOUCH_SCREEN_ARTIKLI(IN p_ar_is_active BOOLEAN)
BEGIN
  SET p_ar_is_active = IFNULL(p_ar_is_active, 0);
  SELECT gt_id_pk, gt_name, gt_order_index, gt_color_index, gt_active
  FROM GRUPE_TOUCH_SCREEN ORDER BY gt_order_index, gt_name;
  SELECT g.gt_id_pk, g.gt_name, g.gt_active, ga.gt_ar_order, a.ar_id_pk, a.ar_sifra, a.ar_naziv, a.ar_jmj,
         a.ar_cijena_mpc_1, a.ar_color_index, a.ar_size_index
  FROM GRUPE_TOUCH_SCREEN_ARTIKLI ga
    JOIN GRUPE_TOUCH_SCREEN g ON g.gt_id_pk = ga.gt_id_fk
    JOIN ARTIKLI a ON a.ar_id_pk = ga.ar_id_fk
  WHERE (p_ar_is_active = 0 OR a.ar_is_active = 1)
  ORDER BY g.gt_order_index, g.gt_id_pk, ga.gt_ar_order, a.ar_naziv;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Insert_GRUPE_TOUCH_SCREEN(IN p_gt_name VARCHAR(30), IN p_gt_order_index INT,
    IN p_gt_color_index INT, IN p_gt_active BOOLEAN)
BEGIN
  INSERT INTO GRUPE_TOUCH_SCREEN (gt_name, gt_order_index, gt_color_index, gt_active)
  VALUES (p_gt_name, p_gt_order_index, p_gt_color_index, p_gt_active);
  SELECT LAST_INSERT_ID() AS gt_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Update_GRUPE_TOUCH_SCREEN(IN p_gt_id_pk INT, IN p_gt_name VARCHAR(30),
    IN p_gt_order_index INT, IN p_gt_color_index INT, IN p_gt_active BOOLEAN)
BEGIN
  UPDATE GRUPE_TOUCH_SCREEN SET gt_name = p_gt_name, gt_order_index = p_gt_order_index, gt_color_index = p_gt_color_index,
      gt_active = p_gt_active
  WHERE gt_id_pk = p_gt_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_DeleteInfo_TOUCH_SCREEN_GRUPE(IN p_gt_id_pk INT)
BEGIN
  SELECT Dokument, Broj FROM (
    SELECT 'Artikli' AS Dokument, COUNT(*) AS Broj FROM GRUPE_TOUCH_SCREEN_ARTIKLI WHERE gt_id_fk = p_gt_id_pk
  ) d WHERE Broj > 0;
END
GO
-- Osnovno_Delete_GRUPE_TOUCH_SCREEN: brise grupu i njezina mjesta artikala (artikli ostaju).
CREATE OR REPLACE PROCEDURE Osnovno_Delete_GRUPE_TOUCH_SCREEN(IN p_gt_id_pk INT)
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  DELETE FROM GRUPE_TOUCH_SCREEN_ARTIKLI WHERE gt_id_fk = p_gt_id_pk;
  DELETE FROM GRUPE_TOUCH_SCREEN WHERE gt_id_pk = p_gt_id_pk;
  COMMIT;
END
GO
-- Osnovno_Insert_GRUPE_TOUCH_SCREEN_ARTIKAL: artikal u grupi na mjestu @gt_ar_order.
CREATE OR REPLACE PROCEDURE Osnovno_Insert_GRUPE_TOUCH_SCREEN_ARTIKAL(IN p_gt_id_fk INT, IN p_ar_id_fk INT, IN p_gt_ar_order INT)
BEGIN
  INSERT INTO GRUPE_TOUCH_SCREEN_ARTIKLI (gt_id_fk, ar_id_fk, gt_ar_order) VALUES (p_gt_id_fk, p_ar_id_fk, p_gt_ar_order);
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Delete_GRUPE_TOUCH_SCREEN_ARTIKAL(IN p_gt_id_fk INT, IN p_ar_id_fk INT)
BEGIN
  DELETE FROM GRUPE_TOUCH_SCREEN_ARTIKLI WHERE gt_id_fk = p_gt_id_fk AND ar_id_fk = p_ar_id_fk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Delete_GRUPE_TOUCH_SCREEN_ARTIKAL_ALL(IN p_gt_id_fk INT)
BEGIN
  DELETE FROM GRUPE_TOUCH_SCREEN_ARTIKLI WHERE gt_id_fk = p_gt_id_fk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Delete_GRUPE_TOUCH_SCREEN_BY_ARTIKAL_ID(IN p_ar_id_fk INT)
BEGIN
  DELETE FROM GRUPE_TOUCH_SCREEN_ARTIKLI WHERE ar_id_fk = p_ar_id_fk;
END
GO

-- DJELATNICI
CREATE OR REPLACE PROCEDURE Osnovno_Get_DJELATNICI(IN p_active_only BOOLEAN)
BEGIN
  SET p_active_only = IFNULL(p_active_only, 0);
  SELECT dj_id_pk, dj_name, dj_oib, dj_sifra, dj_barcode, dj_adresa, dj_mjesto, dj_tel, dj_mob, dj_work_start, dj_work_end,
         dj_active, dj_note, dj_oznaka, dj_status
  FROM DJELATNICI
  WHERE (p_active_only = 0 OR dj_active = 1)
  ORDER BY dj_name;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Insert_DJELATNICI(IN p_dj_name VARCHAR(30), IN p_dj_oib VARCHAR(20), IN p_dj_sifra VARCHAR(10),
    IN p_dj_barcode VARCHAR(30), IN p_dj_adresa VARCHAR(30), IN p_dj_mjesto VARCHAR(30), IN p_dj_tel VARCHAR(15),
    IN p_dj_mob VARCHAR(15), IN p_dj_work_start DATETIME, IN p_dj_work_end DATETIME, IN p_dj_active BOOLEAN,
    IN p_dj_note VARCHAR(40), IN p_dj_oznaka VARCHAR(20), IN p_dj_status VARCHAR(1))
BEGIN
  INSERT INTO DJELATNICI (dj_name, dj_oib, dj_sifra, dj_barcode, dj_adresa, dj_mjesto, dj_tel, dj_mob, dj_work_start,
      dj_work_end, dj_active, dj_note, dj_oznaka, dj_status)
  VALUES (p_dj_name, p_dj_oib, p_dj_sifra, p_dj_barcode, p_dj_adresa, p_dj_mjesto, p_dj_tel, p_dj_mob, p_dj_work_start,
      p_dj_work_end, p_dj_active, p_dj_note, p_dj_oznaka, p_dj_status);
  SELECT LAST_INSERT_ID() AS dj_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Update_DJELATNICI(IN p_dj_id_pk INT, IN p_dj_name VARCHAR(30), IN p_dj_oib VARCHAR(20),
    IN p_dj_sifra VARCHAR(10), IN p_dj_barcode VARCHAR(30), IN p_dj_adresa VARCHAR(30), IN p_dj_mjesto VARCHAR(30),
    IN p_dj_tel VARCHAR(15), IN p_dj_mob VARCHAR(15), IN p_dj_work_start DATETIME, IN p_dj_work_end DATETIME,
    IN p_dj_active BOOLEAN, IN p_dj_note VARCHAR(40), IN p_dj_oznaka VARCHAR(20), IN p_dj_status VARCHAR(1))
BEGIN
  UPDATE DJELATNICI SET dj_name = p_dj_name, dj_oib = p_dj_oib, dj_sifra = p_dj_sifra, dj_barcode = p_dj_barcode,
      dj_adresa = p_dj_adresa, dj_mjesto = p_dj_mjesto, dj_tel = p_dj_tel, dj_mob = p_dj_mob, dj_work_start = p_dj_work_start,
      dj_work_end = p_dj_work_end, dj_active = p_dj_active, dj_note = p_dj_note, dj_oznaka = p_dj_oznaka, dj_status = p_dj_status
  WHERE dj_id_pk = p_dj_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_DeleteInfo_DJELATNIK(IN p_dj_id_pk INT)
BEGIN
  SELECT Dokument, Broj FROM (
    SELECT 1 AS Redoslijed, 'Raèuni' AS Dokument, COUNT(*) AS Broj FROM RACUN_ZAGLAVLJE WHERE rz_djelatnik_id_fk = p_dj_id_pk
    UNION ALL SELECT 2, 'Ponude', COUNT(*) FROM PONUDA_ZAGLAVLJE WHERE pnz_dj_id_fk = p_dj_id_pk
    UNION ALL SELECT 3, 'Narudžbenice', COUNT(*) FROM NARUDZBENICA_ZAGLAVLJE WHERE nz_dj_id_fk = p_dj_id_pk
  ) d WHERE Broj > 0 ORDER BY Redoslijed;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Delete_DJELATNICI(IN p_dj_id_pk INT)
BEGIN
  IF EXISTS (SELECT 1 FROM RACUN_ZAGLAVLJE WHERE rz_djelatnik_id_fk = p_dj_id_pk)
      OR EXISTS (SELECT 1 FROM PONUDA_ZAGLAVLJE WHERE pnz_dj_id_fk = p_dj_id_pk)
      OR EXISTS (SELECT 1 FROM NARUDZBENICA_ZAGLAVLJE WHERE nz_dj_id_fk = p_dj_id_pk) THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Osnovno_Delete_DJELATNICI: REFERENCE constraint - djelatnika koriste dokumenti.';
  END IF;
  DELETE FROM DJELATNICI WHERE dj_id_pk = p_dj_id_pk;
END
GO

-- DOBAVLJACI
CREATE OR REPLACE PROCEDURE Osnovno_Get_DOBAVLJACI()
BEGIN
  SELECT do_id_pk, do_name, do_maticni_broj, do_oib, do_adresa, do_mjesto, do_tel, do_fax, do_ziro_racun, do_kontakt_osoba,
         do_kontakt_osoba_mob, do_biljeska
  FROM DOBAVLJACI ORDER BY do_name;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Insert_DOBAVLJACI(IN p_do_name VARCHAR(50), IN p_do_maticni_broj VARCHAR(25),
    IN p_do_oib VARCHAR(25), IN p_do_adresa VARCHAR(50), IN p_do_mjesto VARCHAR(50), IN p_do_tel VARCHAR(15),
    IN p_do_fax VARCHAR(15), IN p_do_ziro_racun VARCHAR(25), IN p_do_kontakt_osoba VARCHAR(25),
    IN p_do_kontakt_osoba_mob VARCHAR(15), IN p_do_biljeska VARCHAR(40))
BEGIN
  INSERT INTO DOBAVLJACI (do_name, do_maticni_broj, do_oib, do_adresa, do_mjesto, do_tel, do_fax, do_ziro_racun,
      do_kontakt_osoba, do_kontakt_osoba_mob, do_biljeska)
  VALUES (p_do_name, p_do_maticni_broj, p_do_oib, p_do_adresa, p_do_mjesto, p_do_tel, p_do_fax, p_do_ziro_racun,
      p_do_kontakt_osoba, p_do_kontakt_osoba_mob, p_do_biljeska);
  SELECT LAST_INSERT_ID() AS do_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Update_DOBAVLJACI(IN p_do_id_pk INT, IN p_do_name VARCHAR(50), IN p_do_maticni_broj VARCHAR(25),
    IN p_do_oib VARCHAR(25), IN p_do_adresa VARCHAR(50), IN p_do_mjesto VARCHAR(50), IN p_do_tel VARCHAR(15),
    IN p_do_fax VARCHAR(15), IN p_do_ziro_racun VARCHAR(25), IN p_do_kontakt_osoba VARCHAR(25),
    IN p_do_kontakt_osoba_mob VARCHAR(15), IN p_do_biljeska VARCHAR(40))
BEGIN
  UPDATE DOBAVLJACI SET do_name = p_do_name, do_maticni_broj = p_do_maticni_broj, do_oib = p_do_oib, do_adresa = p_do_adresa,
      do_mjesto = p_do_mjesto, do_tel = p_do_tel, do_fax = p_do_fax, do_ziro_racun = p_do_ziro_racun,
      do_kontakt_osoba = p_do_kontakt_osoba, do_kontakt_osoba_mob = p_do_kontakt_osoba_mob, do_biljeska = p_do_biljeska
  WHERE do_id_pk = p_do_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_DeleteInfo_DOBAVLJACI(IN p_do_id_pk INT)
BEGIN
  SELECT Dokument, Broj FROM (
    SELECT 'Primke' AS Dokument, COUNT(*) AS Broj FROM PRIMKA_ZAGLAVLJE WHERE pr_dobavljac_id_fk = p_do_id_pk
  ) d WHERE Broj > 0;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Delete_DOBAVLJACI(IN p_do_id_pk INT)
BEGIN
  IF EXISTS (SELECT 1 FROM PRIMKA_ZAGLAVLJE WHERE pr_dobavljac_id_fk = p_do_id_pk) THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Osnovno_Delete_DOBAVLJACI: REFERENCE constraint - dobavljaca koriste primke.';
  END IF;
  DELETE FROM DOBAVLJACI WHERE do_id_pk = p_do_id_pk;
END
GO

-- TVRTKE
CREATE OR REPLACE PROCEDURE Osnovno_Get_TVRTKE(IN p_tv_id_pk INT)
BEGIN
  SELECT tv_id_pk, tv_sifra, tv_ime, tv_adresa, tv_adresa_broj, tv_mjesto, tv_mjesto_postanski_broj, tv_state, tv_oib,
         tv_porezni_broj, tv_maticni_broj, tv_iban, tv_tel, tv_email, tv_kontakt_osoba, tv_note, tv_odgoda_placanja,
         tv_stop_tvrtka
  FROM TVRTKE
  WHERE (p_tv_id_pk IS NULL OR tv_id_pk = p_tv_id_pk)
  ORDER BY tv_ime;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Insert_TVRTKE(IN p_tv_ime VARCHAR(100), IN p_tv_adresa VARCHAR(50), IN p_tv_mjesto VARCHAR(50),
    IN p_tv_maticni_broj VARCHAR(25), IN p_tv_oib VARCHAR(25), IN p_tv_porezni_broj VARCHAR(50), IN p_tv_iban VARCHAR(30),
    IN p_tv_tel VARCHAR(15), IN p_tv_adresa_broj VARCHAR(10), IN p_tv_email VARCHAR(50), IN p_tv_kontakt_osoba VARCHAR(20),
    IN p_tv_mjesto_postanski_broj VARCHAR(10), IN p_tv_sifra VARCHAR(30), IN p_tv_odgoda_placanja INT,
    IN p_tv_stop_tvrtka BOOLEAN, IN p_tv_state VARCHAR(50), IN p_tv_note VARCHAR(40))
BEGIN
  INSERT INTO TVRTKE (tv_ime, tv_adresa, tv_mjesto, tv_maticni_broj, tv_oib, tv_porezni_broj, tv_iban, tv_tel, tv_adresa_broj,
      tv_email, tv_kontakt_osoba, tv_mjesto_postanski_broj, tv_sifra, tv_odgoda_placanja, tv_stop_tvrtka, tv_state, tv_note)
  VALUES (p_tv_ime, p_tv_adresa, p_tv_mjesto, p_tv_maticni_broj, p_tv_oib, p_tv_porezni_broj, p_tv_iban, p_tv_tel,
      p_tv_adresa_broj, p_tv_email, p_tv_kontakt_osoba, p_tv_mjesto_postanski_broj, p_tv_sifra, p_tv_odgoda_placanja,
      p_tv_stop_tvrtka, p_tv_state, p_tv_note);
  SELECT LAST_INSERT_ID() AS tv_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Update_TVRTKE(IN p_tv_id_pk INT, IN p_tv_ime VARCHAR(100), IN p_tv_adresa VARCHAR(50),
    IN p_tv_mjesto VARCHAR(50), IN p_tv_maticni_broj VARCHAR(25), IN p_tv_oib VARCHAR(25), IN p_tv_porezni_broj VARCHAR(50),
    IN p_tv_iban VARCHAR(30), IN p_tv_tel VARCHAR(15), IN p_tv_adresa_broj VARCHAR(10), IN p_tv_email VARCHAR(50),
    IN p_tv_kontakt_osoba VARCHAR(20), IN p_tv_mjesto_postanski_broj VARCHAR(10), IN p_tv_sifra VARCHAR(30),
    IN p_tv_odgoda_placanja INT, IN p_tv_state VARCHAR(50), IN p_tv_stop_tvrtka BOOLEAN, IN p_tv_note VARCHAR(40))
BEGIN
  UPDATE TVRTKE SET tv_ime = p_tv_ime, tv_adresa = p_tv_adresa, tv_mjesto = p_tv_mjesto, tv_maticni_broj = p_tv_maticni_broj,
      tv_oib = p_tv_oib, tv_porezni_broj = p_tv_porezni_broj, tv_iban = p_tv_iban, tv_tel = p_tv_tel,
      tv_adresa_broj = p_tv_adresa_broj, tv_email = p_tv_email, tv_kontakt_osoba = p_tv_kontakt_osoba,
      tv_mjesto_postanski_broj = p_tv_mjesto_postanski_broj, tv_sifra = p_tv_sifra, tv_odgoda_placanja = p_tv_odgoda_placanja,
      tv_state = p_tv_state, tv_stop_tvrtka = p_tv_stop_tvrtka, tv_note = p_tv_note
  WHERE tv_id_pk = p_tv_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_DeleteInfo_TVRTKE(IN p_tv_id_pk INT)
BEGIN
  SELECT Dokument, Broj FROM (
    SELECT 1 AS Redoslijed, 'Raèuni' AS Dokument, COUNT(*) AS Broj FROM RACUN_ZAGLAVLJE WHERE rz_tvrtka_id_fk = p_tv_id_pk
    UNION ALL SELECT 2, 'Ponude', COUNT(*) FROM PONUDA_ZAGLAVLJE WHERE pnz_tv_id_fk = p_tv_id_pk
    UNION ALL SELECT 3, 'Osobe', COUNT(*) FROM NARUCITELJI WHERE na_tvrtka_fk = p_tv_id_pk
  ) d WHERE Broj > 0 ORDER BY Redoslijed;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Delete_TVRTKE(IN p_tv_id_pk INT)
BEGIN
  IF EXISTS (SELECT 1 FROM RACUN_ZAGLAVLJE WHERE rz_tvrtka_id_fk = p_tv_id_pk)
      OR EXISTS (SELECT 1 FROM PONUDA_ZAGLAVLJE WHERE pnz_tv_id_fk = p_tv_id_pk)
      OR EXISTS (SELECT 1 FROM NARUCITELJI WHERE na_tvrtka_fk = p_tv_id_pk) THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Osnovno_Delete_TVRTKE: REFERENCE constraint - tvrtku koriste dokumenti ili osobe.';
  END IF;
  DELETE FROM TVRTKE WHERE tv_id_pk = p_tv_id_pk;
END
GO

-- NARUCITELJI (osobe, po zelji osobe jedne tvrtke)
CREATE OR REPLACE PROCEDURE Osnovno_Get_NARUCITELJI(IN p_na_tvrtka_fk INT)
BEGIN
  SELECT n.na_id_pk, n.na_ime, n.na_oib, n.na_tvrtka_fk, n.na_djelatno_mjesto, n.na_tel_u_tvrtci, n.na_tel, n.na_mob,
         n.na_kucna_adresa, n.na_adresa_broj, n.na_mjesto, n.na_mjesto_postanski_broj, n.na_state, n.na_porezni_broj,
         n.na_biljeska, t.tv_ime
  FROM NARUCITELJI n
    LEFT JOIN TVRTKE t ON t.tv_id_pk = n.na_tvrtka_fk
  WHERE (p_na_tvrtka_fk IS NULL OR n.na_tvrtka_fk = p_na_tvrtka_fk)
  ORDER BY n.na_ime;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Insert_NARUCITELJI(IN p_na_ime VARCHAR(100), IN p_na_oib VARCHAR(15), IN p_na_tvrtka_fk INT,
    IN p_na_djelatno_mjesto VARCHAR(20), IN p_na_tel_u_tvrtci VARCHAR(15), IN p_na_tel VARCHAR(15), IN p_na_mob VARCHAR(15),
    IN p_na_kucna_adresa VARCHAR(25), IN p_na_adresa_broj VARCHAR(10), IN p_na_mjesto VARCHAR(25),
    IN p_na_mjesto_postanski_broj VARCHAR(10), IN p_na_state VARCHAR(50), IN p_na_porezni_broj VARCHAR(50),
    IN p_na_biljeska VARCHAR(40))
BEGIN
  INSERT INTO NARUCITELJI (na_ime, na_oib, na_tvrtka_fk, na_djelatno_mjesto, na_tel_u_tvrtci, na_tel, na_mob, na_kucna_adresa,
      na_adresa_broj, na_mjesto, na_mjesto_postanski_broj, na_state, na_porezni_broj, na_biljeska)
  VALUES (p_na_ime, p_na_oib, p_na_tvrtka_fk, p_na_djelatno_mjesto, p_na_tel_u_tvrtci, p_na_tel, p_na_mob, p_na_kucna_adresa,
      p_na_adresa_broj, p_na_mjesto, p_na_mjesto_postanski_broj, p_na_state, p_na_porezni_broj, p_na_biljeska);
  SELECT LAST_INSERT_ID() AS na_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Update_NARUCITELJI(IN p_na_id_pk INT, IN p_na_ime VARCHAR(100), IN p_na_oib VARCHAR(15),
    IN p_na_tvrtka_fk INT, IN p_na_djelatno_mjesto VARCHAR(20), IN p_na_tel_u_tvrtci VARCHAR(15), IN p_na_tel VARCHAR(15),
    IN p_na_mob VARCHAR(15), IN p_na_kucna_adresa VARCHAR(25), IN p_na_adresa_broj VARCHAR(10), IN p_na_mjesto VARCHAR(25),
    IN p_na_mjesto_postanski_broj VARCHAR(10), IN p_na_state VARCHAR(50), IN p_na_porezni_broj VARCHAR(50),
    IN p_na_biljeska VARCHAR(40))
BEGIN
  UPDATE NARUCITELJI SET na_ime = p_na_ime, na_oib = p_na_oib, na_tvrtka_fk = p_na_tvrtka_fk,
      na_djelatno_mjesto = p_na_djelatno_mjesto, na_tel_u_tvrtci = p_na_tel_u_tvrtci, na_tel = p_na_tel, na_mob = p_na_mob,
      na_kucna_adresa = p_na_kucna_adresa, na_adresa_broj = p_na_adresa_broj, na_mjesto = p_na_mjesto,
      na_mjesto_postanski_broj = p_na_mjesto_postanski_broj, na_state = p_na_state, na_porezni_broj = p_na_porezni_broj,
      na_biljeska = p_na_biljeska
  WHERE na_id_pk = p_na_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_DeleteInfo_NARUCITELJI(IN p_na_id_pk INT)
BEGIN
  SELECT Dokument, Broj FROM (
    SELECT 1 AS Redoslijed, 'Raèuni' AS Dokument, COUNT(*) AS Broj FROM RACUN_ZAGLAVLJE WHERE rz_narucitelj_id_fk = p_na_id_pk
    UNION ALL SELECT 2, 'Ponude', COUNT(*) FROM PONUDA_ZAGLAVLJE WHERE pnz_na_id_fk = p_na_id_pk
  ) d WHERE Broj > 0 ORDER BY Redoslijed;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Delete_NARUCITELJI(IN p_na_id_pk INT)
BEGIN
  IF EXISTS (SELECT 1 FROM RACUN_ZAGLAVLJE WHERE rz_narucitelj_id_fk = p_na_id_pk)
      OR EXISTS (SELECT 1 FROM PONUDA_ZAGLAVLJE WHERE pnz_na_id_fk = p_na_id_pk) THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Osnovno_Delete_NARUCITELJI: REFERENCE constraint - osobu koriste dokumenti.';
  END IF;
  DELETE FROM NARUCITELJI WHERE na_id_pk = p_na_id_pk;
END
GO

-- MJESTA OTPREME (izdatnice)
CREATE OR REPLACE PROCEDURE Osnovno_Get_MJESTA_OTPREME()
BEGIN
  SELECT mo_id_pk, mo_oznaka, mo_note FROM MJESTA_OTPREME ORDER BY mo_oznaka;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Insert_MJESTA_OTPREME(IN p_mo_oznaka VARCHAR(20), IN p_mo_note VARCHAR(20))
BEGIN
  INSERT INTO MJESTA_OTPREME (mo_oznaka, mo_note) VALUES (p_mo_oznaka, p_mo_note);
  SELECT LAST_INSERT_ID() AS mo_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Update_MJESTA_OTPREME(IN p_mo_id_pk INT, IN p_mo_oznaka VARCHAR(20), IN p_mo_note VARCHAR(20))
BEGIN
  UPDATE MJESTA_OTPREME SET mo_oznaka = p_mo_oznaka, mo_note = p_mo_note WHERE mo_id_pk = p_mo_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_DeleteInfo_MJESTA_OTPREME(IN p_mo_id_pk INT)
BEGIN
  SELECT Dokument, Broj FROM (
    SELECT 'Izdatnice' AS Dokument, COUNT(*) AS Broj FROM IZDATNICA_ZAGLAVLJE WHERE iz_mo_id_fk = p_mo_id_pk
  ) d WHERE Broj > 0;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Delete_MJESTA_OTPREME(IN p_mo_id_pk INT)
BEGIN
  IF EXISTS (SELECT 1 FROM IZDATNICA_ZAGLAVLJE WHERE iz_mo_id_fk = p_mo_id_pk) THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Osnovno_Delete_MJESTA_OTPREME: REFERENCE constraint - mjesto otpreme koriste izdatnice.';
  END IF;
  DELETE FROM MJESTA_OTPREME WHERE mo_id_pk = p_mo_id_pk;
END
GO

-- NACINI PLACANJA (kategorija: SYS_PLACANJA)
CREATE OR REPLACE PROCEDURE Osnovno_Get_NACINI_PLACANJA(IN p_np_active BOOLEAN)
BEGIN
  SELECT n.np_id_pk, n.np_name, n.np_category_fk, n.np_kar_provizija, n.np_sort, n.np_index, n.np_active,
         s.sypl_name_long, s.sypl_name_short
  FROM NACINI_PLACANJA n
    LEFT JOIN SYS_PLACANJA s ON s.sypl_id_pk = n.np_category_fk
  WHERE (p_np_active IS NULL OR IFNULL(n.np_active, 0) = p_np_active)
  ORDER BY n.np_sort, n.np_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Insert_NACINI_PLACANJA(INOUT p_RetVal INT, IN p_np_name VARCHAR(20), IN p_np_category_fk INT,
    IN p_np_kar_provizija DECIMAL(9,2), IN p_np_sort INT, IN p_np_index INT, IN p_np_active INT)
BEGIN
  INSERT INTO NACINI_PLACANJA (np_name, np_category_fk, np_kar_provizija, np_sort, np_index, np_active)
  VALUES (p_np_name, p_np_category_fk, p_np_kar_provizija, p_np_sort, p_np_index, p_np_active <> 0);
  SET p_RetVal = LAST_INSERT_ID();
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Update_NACINI_PLACANJA(IN p_np_id_pk INT, IN p_np_name VARCHAR(20), IN p_np_category_fk INT,
    IN p_np_kar_provizija DECIMAL(9,2), IN p_np_sort INT, IN p_np_index INT, IN p_np_active INT)
BEGIN
  UPDATE NACINI_PLACANJA SET np_name = p_np_name, np_category_fk = p_np_category_fk, np_kar_provizija = p_np_kar_provizija,
      np_sort = p_np_sort, np_index = p_np_index, np_active = p_np_active <> 0
  WHERE np_id_pk = p_np_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Osnovno_Delete_NACINI_PLACANJA(IN p_np_id_pk INT)
BEGIN
  IF EXISTS (SELECT 1 FROM RACUN_ZAGLAVLJE
             WHERE rz_placanje_id_fk = p_np_id_pk OR rz_pl_1_id_fk = p_np_id_pk OR rz_pl_2_id_fk = p_np_id_pk
                OR rz_pl_3_id_fk = p_np_id_pk OR rz_fis_nap_pl_id_fk = p_np_id_pk) THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Osnovno_Delete_NACINI_PLACANJA: REFERENCE constraint - nacin placanja koriste racuni.';
  END IF;
  DELETE FROM NACINI_PLACANJA WHERE np_id_pk = p_np_id_pk;
END
GO
-- == end section: master data ==
--
-- == section: warehouse (Skladiste_*) ==
-- Skladiste: primke, izdatnice, inventure, zapisnici o promjeni cijena (ZPC), narudzbenice, pocetno stanje i
-- izvjesca skladista. Dokument koji nije proknjizen (x_proknjizeno = 0) je dokument "u upisu": Get_INIT_X ga vraca
-- (zaglavlje i stavke), a kad ga nema vraca prazne skupove i u @RetVal sljedeci broj. Set_X_WRITE_MODE vraca
-- proknjizeni dokument u upis (@RetVal = 1); odbija (@RetVal = 0) nepostojeci dokument i dokument kad je drugi
-- dokument iste vrste vec u upisu. Liste, kartica artikla, stanje skladista i knjiga popisa broje samo proknjizene
-- dokumente: proknjizena primka povecava kolicinu (a njena nabavna osnovica prosjecnu nabavnu cijenu), izdatnica i
-- racun je smanjuju, inventura dodaje razliku (zateceno - knjizeno), ZPC mijenja cijenu uz razliku vrijednosti.
-- Stavke stizu kao @Stavke_DTable; kljuc stavke i kljuc dokumenta iz nje se ne citaju (dokument ih dodjeljuje).
-- Razdoblje: od @day_start / @dateStart do @day_end / @dateEnd ukljucivo (kraj dana salje pozivatelj).

-- PRIMKE
-- Skladiste_sub_PRIMKA_DOKUMENT: zaglavlje primke (0 ili 1 redak) i njene stavke (uvijek drugi skup).
-- ps_calc_marza je marza u postotku pod imenom pod kojim je cita CALVATEC prozor primke.
CREATE OR REPLACE PROCEDURE Skladiste_sub_PRIMKA_DOKUMENT(IN p_pr_id_pk INT)
BEGIN
  SELECT p.pr_id_pk, p.pr_sys_broj, p.pr_broj, p.pr_status, p.pr_dobavljac_id_fk, d.do_name, d.do_adresa, d.do_mjesto,
         d.do_maticni_broj, d.do_oib, d.do_tel, d.do_fax, d.do_ziro_racun, d.do_kontakt_osoba, d.do_kontakt_osoba_mob,
         d.do_biljeska, p.pr_datum, p.pr_datum_knjizenja, p.pr_datum_dospijeca, p.pr_ukupno_marza, p.pr_osnovica,
         p.pr_pdv, p.pr_ukupno, p.pr_zaduzenje_vpc, p.pr_zaduzenje_pdv, p.pr_zaduzenje_mpc, p.pr_zaduzenje_pov_naknada,
         p.pr_pcz_id_fk, z.pcz_broj, z.pcz_nadnevak, p.pr_napomena, p.pr_proknjizeno, p.pr_storno_sign,
         p.pr_storno_id_fk, s.pr_sys_broj AS pr_sys_broj_storno, s.pr_broj AS pr_broj_storno
  FROM PRIMKA_ZAGLAVLJE p
    LEFT JOIN DOBAVLJACI d ON d.do_id_pk = p.pr_dobavljac_id_fk
    LEFT JOIN PROMJENA_CIJENE_ZAGLAVLJE z ON z.pcz_id_pk = p.pr_pcz_id_fk
    LEFT JOIN PRIMKA_ZAGLAVLJE s ON s.pr_id_pk = p.pr_storno_id_fk
  WHERE p.pr_id_pk = p_pr_id_pk;
  SELECT st.ps_id_pk, st.ps_pr_id_fk, st.ps_ar_id_fk, st.ps_ar_kolicina, st.ps_ar_cijena_vpc_osn, st.ps_ar_rabat,
         st.ps_ar_cijena_vpc, st.ps_ar_pdv_id_fk, st.ps_ar_cijena_mpc, st.ps_ar_zavisni_trosak_vpc, st.ps_tot_osnovica,
         st.ps_tot_pdv, st.ps_tot_ukupno, st.ps_old_vpc, st.ps_old_pdv_id_fk, st.ps_old_mpc, st.ps_calc_marza_JMJ,
         st.ps_calc_marza_percent, st.ps_calc_marza_percent AS ps_calc_marza, st.ps_calc_marza_ukupno, st.ps_calc_vpc,
         st.ps_calc_pdv_id_fk, st.ps_calc_mpc,
         st.ps_zaduzenje_vpc, st.ps_zaduzenje_pdv, st.ps_zaduzenje_mpc, st.ps_pov_naknada, st.ps_tot_pov_naknada,
         a.ar_id_pk, a.ar_sifra, a.ar_naziv, a.ar_jmj, a.ar_barcode, a.ar_grupa_fk, ga.ga_name, a.ar_cijena_vpc,
         a.ar_cijena_mpc_1, a.ar_cijena_mpc_2, a.ar_cijena_mpc_3, a.ar_min_kol, a.ar_pdv_fk, a.ar_povratna_naknada,
         g.gpdv_name, g.gpdv_postotak, gc.gpdv_name AS gpdv_calc_name, gc.gpdv_postotak AS gpdv_calc_postotak,
         go.gpdv_name AS gpdv_old_name, go.gpdv_postotak AS gpdv_old_postotak
  FROM PRIMKA_STAVKE st
    LEFT JOIN ARTIKLI a ON a.ar_id_pk = st.ps_ar_id_fk
    LEFT JOIN GRUPE_ARTIKALA ga ON ga.ga_id_pk = a.ar_grupa_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = st.ps_ar_pdv_id_fk
    LEFT JOIN GRUPE_PDV gc ON gc.gpdv_id_pk = st.ps_calc_pdv_id_fk
    LEFT JOIN GRUPE_PDV go ON go.gpdv_id_pk = st.ps_old_pdv_id_fk
  WHERE st.ps_pr_id_fk = p_pr_id_pk
  ORDER BY st.ps_id_pk;
END
GO
-- Skladiste_Get_INIT_PRIMKA: primka u upisu; bez nje prazni skupovi i @RetVal = sljedeci broj u sustavu.
CREATE OR REPLACE PROCEDURE Skladiste_Get_INIT_PRIMKA(INOUT p_RetVal INT)
BEGIN
  DECLARE v_id INT DEFAULT NULL;
  SET v_id = (SELECT pr_id_pk FROM PRIMKA_ZAGLAVLJE WHERE IFNULL(pr_proknjizeno, 0) = 0 ORDER BY pr_id_pk LIMIT 1);
  IF v_id IS NULL THEN
    SET p_RetVal = (SELECT IFNULL(MAX(pr_sys_broj), 0) + 1 FROM PRIMKA_ZAGLAVLJE);
  ELSE
    SET p_RetVal = (SELECT pr_sys_broj FROM PRIMKA_ZAGLAVLJE WHERE pr_id_pk = v_id);
  END IF;
  CALL Skladiste_sub_PRIMKA_DOKUMENT(v_id);
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Get_PRIMKA_BY_ID(IN p_pr_id_pk INT)
BEGIN
  CALL Skladiste_sub_PRIMKA_DOKUMENT(p_pr_id_pk);
END
GO
-- Skladiste_Set_PRIMKA_WRITE_MODE: @RetVal = 1 kad je primka vracena u upis.
CREATE OR REPLACE PROCEDURE Skladiste_Set_PRIMKA_WRITE_MODE(INOUT p_RetVal INT, IN p_pr_id_pk INT)
BEGIN
  IF NOT EXISTS (SELECT 1 FROM PRIMKA_ZAGLAVLJE WHERE pr_id_pk = p_pr_id_pk)
     OR EXISTS (SELECT 1 FROM PRIMKA_ZAGLAVLJE WHERE IFNULL(pr_proknjizeno, 0) = 0 AND pr_id_pk <> p_pr_id_pk) THEN
    SET p_RetVal = 0;
  ELSE
    UPDATE PRIMKA_ZAGLAVLJE SET pr_proknjizeno = 0 WHERE pr_id_pk = p_pr_id_pk;
    SET p_RetVal = 1;
  END IF;
END
GO
-- Skladiste_Get_PRIMKE_LIST: proknjizene primke razdoblja (datum knjizenja), po potrebi jednog dobavljaca i broja;
-- zatim rekapitulacija nabave (PDV nabave) i zaduzenja (PDV kalkulacije) njihovih stavki.
CREATE OR REPLACE PROCEDURE Skladiste_Get_PRIMKE_LIST(IN p_day_start DATETIME, IN p_day_end DATETIME,
    IN p_pr_dobavljac_id_fk INT, IN p_pr_broj VARCHAR(30))
BEGIN
  SET p_day_start = IFNULL(p_day_start, '1900-01-01');
  SET p_day_end = IFNULL(p_day_end, '2100-01-01');
  SELECT p.pr_id_pk, p.pr_sys_broj, p.pr_broj, p.pr_status, p.pr_dobavljac_id_fk, p.pr_pcz_id_fk, p.pr_datum,
         p.pr_datum_knjizenja, p.pr_datum_dospijeca, p.pr_osnovica, p.pr_pdv, p.pr_ukupno, p.pr_ukupno_marza,
         p.pr_napomena, p.pr_storno_sign, p.pr_storno_id_fk, p.pr_zaduzenje_vpc, p.pr_zaduzenje_pdv,
         p.pr_zaduzenje_mpc, p.pr_zaduzenje_pov_naknada, p.pr_proknjizeno, d.do_name, z.pcz_broj, z.pcz_nadnevak,
         IFNULL(SUM(st.ps_tot_osnovica), 0) AS count_osnovica, IFNULL(SUM(st.ps_tot_pdv), 0) AS count_pdv,
         IFNULL(SUM(st.ps_tot_ukupno), 0) AS count_ukupno, COUNT(st.ps_id_pk) AS count_stavke
  FROM PRIMKA_ZAGLAVLJE p
    LEFT JOIN DOBAVLJACI d ON d.do_id_pk = p.pr_dobavljac_id_fk
    LEFT JOIN PROMJENA_CIJENE_ZAGLAVLJE z ON z.pcz_id_pk = p.pr_pcz_id_fk
    LEFT JOIN PRIMKA_STAVKE st ON st.ps_pr_id_fk = p.pr_id_pk
  WHERE p.pr_proknjizeno = 1 AND p.pr_datum_knjizenja BETWEEN p_day_start AND p_day_end
    AND (p_pr_dobavljac_id_fk IS NULL OR p.pr_dobavljac_id_fk = p_pr_dobavljac_id_fk)
    AND (p_pr_broj IS NULL OR p.pr_broj = p_pr_broj)
  GROUP BY p.pr_id_pk
  ORDER BY p.pr_sys_broj, p.pr_id_pk;
  SELECT st.ps_ar_pdv_id_fk AS gpdv_id_pk, g.gpdv_name, g.gpdv_postotak, SUM(st.ps_tot_osnovica) AS OSNOVICA,
         SUM(st.ps_tot_pdv) AS PDV, SUM(st.ps_tot_ukupno) AS TOTAL
  FROM PRIMKA_ZAGLAVLJE p
    JOIN PRIMKA_STAVKE st ON st.ps_pr_id_fk = p.pr_id_pk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = st.ps_ar_pdv_id_fk
  WHERE p.pr_proknjizeno = 1 AND p.pr_datum_knjizenja BETWEEN p_day_start AND p_day_end
    AND (p_pr_dobavljac_id_fk IS NULL OR p.pr_dobavljac_id_fk = p_pr_dobavljac_id_fk)
    AND (p_pr_broj IS NULL OR p.pr_broj = p_pr_broj)
  GROUP BY st.ps_ar_pdv_id_fk, g.gpdv_name, g.gpdv_postotak
  ORDER BY g.gpdv_postotak;
  SELECT st.ps_calc_pdv_id_fk AS gpdv_id_pk, g.gpdv_name, g.gpdv_postotak, SUM(st.ps_zaduzenje_vpc) AS OSNOVICA,
         SUM(st.ps_zaduzenje_pdv) AS PDV, SUM(st.ps_zaduzenje_mpc) AS TOTAL
  FROM PRIMKA_ZAGLAVLJE p
    JOIN PRIMKA_STAVKE st ON st.ps_pr_id_fk = p.pr_id_pk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = st.ps_calc_pdv_id_fk
  WHERE p.pr_proknjizeno = 1 AND p.pr_datum_knjizenja BETWEEN p_day_start AND p_day_end
    AND (p_pr_dobavljac_id_fk IS NULL OR p.pr_dobavljac_id_fk = p_pr_dobavljac_id_fk)
    AND (p_pr_broj IS NULL OR p.pr_broj = p_pr_broj)
  GROUP BY st.ps_calc_pdv_id_fk, g.gpdv_name, g.gpdv_postotak
  ORDER BY g.gpdv_postotak;
END
GO
-- Skladiste_Get_PRIMKE_STAVKE_ARTIKAL_INFO_ZADNJA: zadnja proknjizena stavka primke artikla (cijene za novu stavku).
CREATE OR REPLACE PROCEDURE Skladiste_Get_PRIMKE_STAVKE_ARTIKAL_INFO_ZADNJA(IN p_ps_ar_id_fk INT)
BEGIN
  SELECT st.ps_id_pk, st.ps_pr_id_fk, st.ps_ar_id_fk, st.ps_ar_kolicina, st.ps_ar_zavisni_trosak_vpc,
         st.ps_ar_cijena_vpc_osn, st.ps_ar_rabat, st.ps_ar_cijena_vpc, st.ps_ar_cijena_mpc, st.ps_ar_pdv_id_fk,
         g.gpdv_id_pk, g.gpdv_name, g.gpdv_postotak, st.ps_tot_osnovica, st.ps_tot_pdv, st.ps_tot_ukupno
  FROM PRIMKA_STAVKE st
    JOIN PRIMKA_ZAGLAVLJE p ON p.pr_id_pk = st.ps_pr_id_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = st.ps_ar_pdv_id_fk
  WHERE st.ps_ar_id_fk = p_ps_ar_id_fk AND p.pr_proknjizeno = 1
  ORDER BY p.pr_datum_knjizenja DESC, p.pr_id_pk DESC, st.ps_id_pk DESC
  LIMIT 1;
END
GO
-- Skladiste_Insert_PRIMKA_ALL: zaglavlje i stavke; bez @pr_sys_broj primka dobiva sljedeci broj. @RetVal_ID = nova primka.
CREATE OR REPLACE PROCEDURE Skladiste_Insert_PRIMKA_ALL(INOUT p_RetVal_ID INT, IN p_pr_sys_broj INT,
    IN p_pr_broj VARCHAR(25), IN p_pr_status BOOLEAN, IN p_pr_pcz_id_fk INT, IN p_pr_dobavljac_id_fk INT,
    IN p_pr_datum DATETIME, IN p_pr_datum_knjizenja DATETIME, IN p_pr_datum_dospijeca DATETIME,
    IN p_pr_ukupno_marza DECIMAL(18,2), IN p_pr_osnovica DECIMAL(18,2), IN p_pr_PDV DECIMAL(18,2),
    IN p_pr_ukupno DECIMAL(18,2), IN p_pr_napomena VARCHAR(50), IN p_pr_storno_id_fk INT, IN p_pr_storno_sign VARCHAR(25),
    IN p_pr_proknjizeno BOOLEAN, IN p_pr_zaduzenje_vpc DECIMAL(18,2), IN p_pr_zaduzenje_pdv DECIMAL(18,2),
    IN p_pr_zaduzenje_mpc DECIMAL(18,2), IN p_pr_zaduzenje_pov_naknada DECIMAL(18,2))
COMMENT '@Stavke_DTable udt_PRIMKA_STAVKE'
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  IF p_pr_sys_broj IS NULL THEN
    SET p_pr_sys_broj = (SELECT IFNULL(MAX(pr_sys_broj), 0) + 1 FROM PRIMKA_ZAGLAVLJE);
  END IF;
  INSERT INTO PRIMKA_ZAGLAVLJE (pr_sys_broj, pr_broj, pr_status, pr_pcz_id_fk, pr_dobavljac_id_fk, pr_datum,
      pr_datum_knjizenja, pr_datum_dospijeca, pr_ukupno_marza, pr_osnovica, pr_pdv, pr_ukupno, pr_napomena,
      pr_storno_id_fk, pr_storno_sign, pr_proknjizeno, pr_zaduzenje_vpc, pr_zaduzenje_pdv, pr_zaduzenje_mpc,
      pr_zaduzenje_pov_naknada)
  VALUES (p_pr_sys_broj, p_pr_broj, IFNULL(p_pr_status, 0), p_pr_pcz_id_fk, p_pr_dobavljac_id_fk, p_pr_datum,
      p_pr_datum_knjizenja, p_pr_datum_dospijeca, p_pr_ukupno_marza, p_pr_osnovica, p_pr_PDV, p_pr_ukupno, p_pr_napomena,
      p_pr_storno_id_fk, p_pr_storno_sign, IFNULL(p_pr_proknjizeno, 0), p_pr_zaduzenje_vpc, p_pr_zaduzenje_pdv,
      p_pr_zaduzenje_mpc, p_pr_zaduzenje_pov_naknada);
  SET p_RetVal_ID = LAST_INSERT_ID();
  CALL Skladiste_sub_PRIMKA_STAVKE(p_RetVal_ID);
  COMMIT;
END
GO
-- Skladiste_sub_PRIMKA_STAVKE: stavke primke zamjenjuje stavkama iz Stavke_DTable.
CREATE OR REPLACE PROCEDURE Skladiste_sub_PRIMKA_STAVKE(IN p_pr_id_pk INT)
BEGIN
  DELETE FROM PRIMKA_STAVKE WHERE ps_pr_id_fk = p_pr_id_pk;
  INSERT INTO PRIMKA_STAVKE (ps_pr_id_fk, ps_ar_id_fk, ps_ar_kolicina, ps_ar_cijena_vpc_osn, ps_ar_rabat, ps_ar_cijena_vpc,
      ps_ar_pdv_id_fk, ps_ar_cijena_mpc, ps_ar_zavisni_trosak_vpc, ps_tot_osnovica, ps_tot_pdv, ps_tot_ukupno, ps_old_vpc,
      ps_old_pdv_id_fk, ps_old_mpc, ps_calc_marza_JMJ, ps_calc_marza_percent, ps_calc_marza_ukupno, ps_calc_vpc,
      ps_calc_pdv_id_fk, ps_calc_mpc, ps_zaduzenje_vpc, ps_zaduzenje_pdv, ps_zaduzenje_mpc, ps_pov_naknada,
      ps_tot_pov_naknada)
  SELECT p_pr_id_pk, ps_ar_id_fk, ps_ar_kolicina, ps_ar_cijena_vpc_osn, ps_ar_rabat, ps_ar_cijena_vpc, ps_ar_pdv_id_fk,
      ps_ar_cijena_mpc, ps_ar_zavisni_trosak_vpc, ps_tot_osnovica, ps_tot_pdv, ps_tot_ukupno, ps_old_vpc, ps_old_pdv_id_fk,
      ps_old_mpc, ps_calc_marza_JMJ, ps_calc_marza_percent, ps_calc_marza_ukupno, ps_calc_vpc, ps_calc_pdv_id_fk,
      ps_calc_mpc, ps_zaduzenje_vpc, ps_zaduzenje_pdv, ps_zaduzenje_mpc, ps_pov_naknada, ps_tot_pov_naknada
  FROM Stavke_DTable;
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Update_PRIMKA_ALL(IN p_pr_id_pk INT, IN p_pr_sys_broj INT,
    IN p_pr_broj VARCHAR(25), IN p_pr_status BOOLEAN, IN p_pr_pcz_id_fk INT, IN p_pr_dobavljac_id_fk INT,
    IN p_pr_datum DATETIME, IN p_pr_datum_knjizenja DATETIME, IN p_pr_datum_dospijeca DATETIME,
    IN p_pr_ukupno_marza DECIMAL(18,2), IN p_pr_osnovica DECIMAL(18,2), IN p_pr_PDV DECIMAL(18,2),
    IN p_pr_ukupno DECIMAL(18,2), IN p_pr_napomena VARCHAR(50), IN p_pr_storno_id_fk INT, IN p_pr_storno_sign VARCHAR(25),
    IN p_pr_proknjizeno BOOLEAN, IN p_pr_zaduzenje_vpc DECIMAL(18,2), IN p_pr_zaduzenje_pdv DECIMAL(18,2),
    IN p_pr_zaduzenje_mpc DECIMAL(18,2), IN p_pr_zaduzenje_pov_naknada DECIMAL(18,2))
COMMENT '@Stavke_DTable udt_PRIMKA_STAVKE'
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  UPDATE PRIMKA_ZAGLAVLJE SET pr_sys_broj = IFNULL(p_pr_sys_broj, pr_sys_broj), pr_broj = p_pr_broj,
      pr_status = IFNULL(p_pr_status, 0), pr_pcz_id_fk = p_pr_pcz_id_fk, pr_dobavljac_id_fk = p_pr_dobavljac_id_fk,
      pr_datum = p_pr_datum, pr_datum_knjizenja = p_pr_datum_knjizenja, pr_datum_dospijeca = p_pr_datum_dospijeca,
      pr_ukupno_marza = p_pr_ukupno_marza, pr_osnovica = p_pr_osnovica, pr_pdv = p_pr_PDV, pr_ukupno = p_pr_ukupno,
      pr_napomena = p_pr_napomena, pr_storno_id_fk = p_pr_storno_id_fk, pr_storno_sign = p_pr_storno_sign,
      pr_proknjizeno = IFNULL(p_pr_proknjizeno, 0), pr_zaduzenje_vpc = p_pr_zaduzenje_vpc,
      pr_zaduzenje_pdv = p_pr_zaduzenje_pdv, pr_zaduzenje_mpc = p_pr_zaduzenje_mpc,
      pr_zaduzenje_pov_naknada = p_pr_zaduzenje_pov_naknada
  WHERE pr_id_pk = p_pr_id_pk;
  IF EXISTS (SELECT 1 FROM PRIMKA_ZAGLAVLJE WHERE pr_id_pk = p_pr_id_pk) THEN
    CALL Skladiste_sub_PRIMKA_STAVKE(p_pr_id_pk);
  END IF;
  COMMIT;
END
GO
-- Skladiste_Set_PRIMKA_ZPC: veza primke i ZPC-a koji je nastao njenim knjizenjem (NULL = bez veze).
CREATE OR REPLACE PROCEDURE Skladiste_Set_PRIMKA_ZPC(IN p_pr_id_pk INT, IN p_pr_pcz_id_fk INT)
BEGIN
  UPDATE PRIMKA_ZAGLAVLJE SET pr_pcz_id_fk = p_pr_pcz_id_fk WHERE pr_id_pk = p_pr_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Delete_PRIMKA_ALL(IN p_pr_id_pk INT)
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  DELETE FROM PRIMKA_STAVKE WHERE ps_pr_id_fk = p_pr_id_pk;
  DELETE FROM PRIMKA_ZAGLAVLJE WHERE pr_id_pk = p_pr_id_pk;
  COMMIT;
END
GO
-- IZDATNICE
-- Skladiste_sub_IZDATNICA_DOKUMENT: zaglavlje izdatnice (0 ili 1 redak) i njene stavke (uvijek drugi skup).
CREATE OR REPLACE PROCEDURE Skladiste_sub_IZDATNICA_DOKUMENT(IN p_iz_id_pk INT)
BEGIN
  SELECT z.iz_id_pk, z.iz_broj, z.iz_datum, z.iz_mo_id_fk, m.mo_oznaka, z.iz_opis, z.iz_napomena, z.iz_proknjizeno,
         z.iz_tot_pros_nab_vpc, z.iz_vpc, z.iz_pdv, z.iz_mpc, z.iz_tot_pov_naknada
  FROM IZDATNICA_ZAGLAVLJE z
    LEFT JOIN MJESTA_OTPREME m ON m.mo_id_pk = z.iz_mo_id_fk
  WHERE z.iz_id_pk = p_iz_id_pk;
  SELECT st.is_id_pk, st.is_iz_id_fk, st.is_ar_id_fk, st.is_kolicina, st.is_pros_nab_vpc, st.is_vpc, st.is_pdv_id_fk,
         st.is_mpc, st.is_tot_pros_nab_vpc, st.is_tot_osnovica, st.is_tot_pdv, st.is_tot_ukupno, st.is_pov_naknada,
         st.is_tot_pov_naknada, a.ar_id_pk, a.ar_sifra, a.ar_naziv, a.ar_jmj, a.ar_grupa_fk, ga.ga_name, a.ar_pdv_fk,
         a.ar_cijena_vpc, a.ar_cijena_mpc_1, a.ar_cijena_mpc_2, a.ar_cijena_mpc_3, a.ar_min_kol, a.ar_povratna_naknada,
         a.ar_kalo, g.gpdv_name, g.gpdv_postotak
  FROM IZDATNICA_STAVKE st
    LEFT JOIN ARTIKLI a ON a.ar_id_pk = st.is_ar_id_fk
    LEFT JOIN GRUPE_ARTIKALA ga ON ga.ga_id_pk = a.ar_grupa_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = st.is_pdv_id_fk
  WHERE st.is_iz_id_fk = p_iz_id_pk
  ORDER BY st.is_id_pk;
END
GO
-- Skladiste_Get_INIT_IZDATNICA: izdatnica u upisu; bez nje prazni skupovi i @RetVal = sljedeci broj.
CREATE OR REPLACE PROCEDURE Skladiste_Get_INIT_IZDATNICA(INOUT p_RetVal INT)
BEGIN
  DECLARE v_id INT DEFAULT NULL;
  SET v_id = (SELECT iz_id_pk FROM IZDATNICA_ZAGLAVLJE WHERE IFNULL(iz_proknjizeno, 0) = 0 ORDER BY iz_id_pk LIMIT 1);
  IF v_id IS NULL THEN
    SET p_RetVal = (SELECT IFNULL(MAX(iz_broj), 0) + 1 FROM IZDATNICA_ZAGLAVLJE);
  ELSE
    SET p_RetVal = (SELECT iz_broj FROM IZDATNICA_ZAGLAVLJE WHERE iz_id_pk = v_id);
  END IF;
  CALL Skladiste_sub_IZDATNICA_DOKUMENT(v_id);
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Get_IZDATNICA_BY_ID(IN p_iz_id_pk INT)
BEGIN
  CALL Skladiste_sub_IZDATNICA_DOKUMENT(p_iz_id_pk);
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Set_IZDATNICA_WRITE_MODE(INOUT p_RetVal INT, IN p_iz_id_pk INT)
BEGIN
  IF NOT EXISTS (SELECT 1 FROM IZDATNICA_ZAGLAVLJE WHERE iz_id_pk = p_iz_id_pk)
     OR EXISTS (SELECT 1 FROM IZDATNICA_ZAGLAVLJE WHERE IFNULL(iz_proknjizeno, 0) = 0 AND iz_id_pk <> p_iz_id_pk) THEN
    SET p_RetVal = 0;
  ELSE
    UPDATE IZDATNICA_ZAGLAVLJE SET iz_proknjizeno = 0 WHERE iz_id_pk = p_iz_id_pk;
    SET p_RetVal = 1;
  END IF;
END
GO
-- Skladiste_Get_IZDATNICE_LIST: proknjizene izdatnice razdoblja (count_ukupno = zbroj stavki, redoslijed po iznosu);
-- rekapitulacija nabave (OSNOVICA po prosjecnoj nabavnoj cijeni) i razduzenja (TOTAL po MPC) po grupama PDV-a;
-- ostatak racuna cls_sklad_IZDATNICA_List.
CREATE OR REPLACE PROCEDURE Skladiste_Get_IZDATNICE_LIST(IN p_day_start DATETIME, IN p_day_end DATETIME)
BEGIN
  SET p_day_start = IFNULL(p_day_start, '1900-01-01');
  SET p_day_end = IFNULL(p_day_end, '2100-01-01');
  SELECT z.iz_id_pk, z.iz_broj, z.iz_mo_id_fk, z.iz_datum, z.iz_opis, z.iz_napomena, z.iz_tot_pros_nab_vpc,
         z.iz_tot_pov_naknada, z.iz_vpc, z.iz_pdv, z.iz_mpc, z.iz_proknjizeno, m.mo_oznaka,
         IFNULL((SELECT SUM(st.is_tot_ukupno) FROM IZDATNICA_STAVKE st WHERE st.is_iz_id_fk = z.iz_id_pk), 0) AS count_ukupno
  FROM IZDATNICA_ZAGLAVLJE z
    LEFT JOIN MJESTA_OTPREME m ON m.mo_id_pk = z.iz_mo_id_fk
  WHERE z.iz_proknjizeno = 1 AND z.iz_datum BETWEEN p_day_start AND p_day_end
  ORDER BY z.iz_broj, z.iz_id_pk;
  SELECT st.is_pdv_id_fk, g.gpdv_name, g.gpdv_postotak, SUM(st.is_tot_pros_nab_vpc) AS OSNOVICA
  FROM IZDATNICA_ZAGLAVLJE z
    JOIN IZDATNICA_STAVKE st ON st.is_iz_id_fk = z.iz_id_pk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = st.is_pdv_id_fk
  WHERE z.iz_proknjizeno = 1 AND z.iz_datum BETWEEN p_day_start AND p_day_end
  GROUP BY st.is_pdv_id_fk, g.gpdv_name, g.gpdv_postotak;
  SELECT st.is_pdv_id_fk, g.gpdv_name, g.gpdv_postotak, SUM(st.is_tot_ukupno) AS TOTAL
  FROM IZDATNICA_ZAGLAVLJE z
    JOIN IZDATNICA_STAVKE st ON st.is_iz_id_fk = z.iz_id_pk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = st.is_pdv_id_fk
  WHERE z.iz_proknjizeno = 1 AND z.iz_datum BETWEEN p_day_start AND p_day_end
  GROUP BY st.is_pdv_id_fk, g.gpdv_name, g.gpdv_postotak;
END
GO
-- Skladiste_sub_IZDATNICA_STAVKE: stavke izdatnice zamjenjuje stavkama iz Stavke_DTable.
CREATE OR REPLACE PROCEDURE Skladiste_sub_IZDATNICA_STAVKE(IN p_iz_id_pk INT)
BEGIN
  DELETE FROM IZDATNICA_STAVKE WHERE is_iz_id_fk = p_iz_id_pk;
  INSERT INTO IZDATNICA_STAVKE (is_iz_id_fk, is_ar_id_fk, is_kolicina, is_pros_nab_vpc, is_vpc, is_pdv_id_fk, is_mpc,
      is_tot_pros_nab_vpc, is_tot_osnovica, is_tot_pdv, is_tot_ukupno, is_pov_naknada, is_tot_pov_naknada)
  SELECT p_iz_id_pk, is_ar_id_fk, is_kolicina, is_pros_nab_vpc, is_vpc, is_pdv_id_fk, is_mpc, is_tot_pros_nab_vpc,
      is_tot_osnovica, is_tot_pdv, is_tot_ukupno, is_pov_naknada, is_tot_pov_naknada
  FROM Stavke_DTable;
END
GO
-- Skladiste_Insert_IZDATNICA_ALL: bez @iz_broj izdatnica dobiva sljedeci broj. @RetVal_ID = nova izdatnica.
CREATE OR REPLACE PROCEDURE Skladiste_Insert_IZDATNICA_ALL(INOUT p_RetVal_ID INT, IN p_iz_broj INT, IN p_iz_datum DATETIME,
    IN p_iz_mo_id_fk INT, IN p_iz_opis VARCHAR(50), IN p_iz_napomena VARCHAR(50), IN p_iz_proknjizeno BOOLEAN,
    IN p_iz_tot_pros_nab_vpc DECIMAL(18,2), IN p_iz_vpc DECIMAL(18,2), IN p_iz_pdv DECIMAL(18,2),
    IN p_iz_mpc DECIMAL(18,2), IN p_iz_tot_pov_naknada DECIMAL(18,2))
COMMENT '@Stavke_DTable udt_IZDATNICA_STAVKE'
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  IF p_iz_broj IS NULL THEN
    SET p_iz_broj = (SELECT IFNULL(MAX(iz_broj), 0) + 1 FROM IZDATNICA_ZAGLAVLJE);
  END IF;
  INSERT INTO IZDATNICA_ZAGLAVLJE (iz_broj, iz_datum, iz_mo_id_fk, iz_opis, iz_napomena, iz_proknjizeno,
      iz_tot_pros_nab_vpc, iz_vpc, iz_pdv, iz_mpc, iz_tot_pov_naknada)
  VALUES (p_iz_broj, p_iz_datum, p_iz_mo_id_fk, p_iz_opis, p_iz_napomena, IFNULL(p_iz_proknjizeno, 0),
      p_iz_tot_pros_nab_vpc, p_iz_vpc, p_iz_pdv, p_iz_mpc, p_iz_tot_pov_naknada);
  SET p_RetVal_ID = LAST_INSERT_ID();
  CALL Skladiste_sub_IZDATNICA_STAVKE(p_RetVal_ID);
  COMMIT;
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Update_IZDATNICA_ALL(IN p_iz_id_pk INT, IN p_iz_broj INT, IN p_iz_datum DATETIME,
    IN p_iz_mo_id_fk INT, IN p_iz_opis VARCHAR(50), IN p_iz_napomena VARCHAR(50), IN p_iz_proknjizeno BOOLEAN,
    IN p_iz_tot_pros_nab_vpc DECIMAL(18,2), IN p_iz_vpc DECIMAL(18,2), IN p_iz_pdv DECIMAL(18,2),
    IN p_iz_mpc DECIMAL(18,2), IN p_iz_tot_pov_naknada DECIMAL(18,2))
COMMENT '@Stavke_DTable udt_IZDATNICA_STAVKE'
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  UPDATE IZDATNICA_ZAGLAVLJE SET iz_broj = IFNULL(p_iz_broj, iz_broj), iz_datum = p_iz_datum, iz_mo_id_fk = p_iz_mo_id_fk,
      iz_opis = p_iz_opis, iz_napomena = p_iz_napomena, iz_proknjizeno = IFNULL(p_iz_proknjizeno, 0),
      iz_tot_pros_nab_vpc = p_iz_tot_pros_nab_vpc, iz_vpc = p_iz_vpc, iz_pdv = p_iz_pdv, iz_mpc = p_iz_mpc,
      iz_tot_pov_naknada = p_iz_tot_pov_naknada
  WHERE iz_id_pk = p_iz_id_pk;
  IF EXISTS (SELECT 1 FROM IZDATNICA_ZAGLAVLJE WHERE iz_id_pk = p_iz_id_pk) THEN
    CALL Skladiste_sub_IZDATNICA_STAVKE(p_iz_id_pk);
  END IF;
  COMMIT;
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Delete_IZDATNICA_ALL(IN p_iz_id_pk INT)
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  DELETE FROM IZDATNICA_STAVKE WHERE is_iz_id_fk = p_iz_id_pk;
  DELETE FROM IZDATNICA_ZAGLAVLJE WHERE iz_id_pk = p_iz_id_pk;
  COMMIT;
END
GO

-- INVENTURE
-- Skladiste_sub_INVENTURA_DOKUMENT: zaglavlje inventure (0 ili 1 redak) i njene stavke (uvijek drugi skup).
-- is_kol_razlika = zatecena - knjizena kolicina (visak > 0, manjak < 0).
CREATE OR REPLACE PROCEDURE Skladiste_sub_INVENTURA_DOKUMENT(IN p_iz_id_pk INT)
BEGIN
  SELECT z.iz_id_pk, z.iz_broj, z.iz_datetime, z.iz_napomena, z.iz_proknjizeno, z.iz_tot_pros_nab_vpc, z.iz_vpc,
         z.iz_pdv, z.iz_mpc, z.iz_tot_pov_naknada, z.iz_zat_tot_pros_nab_vpc, z.iz_zat_vpc, z.iz_zat_pdv, z.iz_zat_mpc,
         z.iz_zat_pov_naknada
  FROM INVENTURA_ZAGLAVLJE z
  WHERE z.iz_id_pk = p_iz_id_pk;
  SELECT st.is_id_pk, st.is_iz_id_fk, st.is_ar_id_fk, st.is_kol_blagajna, st.is_kol_zatecena, st.is_kol_razlika,
         st.is_pros_nab_vpc, st.is_vpc, st.is_pdv_id_fk, st.is_mpc, st.is_tot_pros_nab_vpc, st.is_tot_osnovica,
         st.is_tot_pdv, st.is_tot_ukupno, st.is_pov_naknada, st.is_tot_pov_naknada, st.is_zat_tot_pros_nab_vpc,
         st.is_zat_osnovica, st.is_zat_pdv, st.is_zat_ukupno, st.is_zat_pov_naknada, a.ar_id_pk, a.ar_sifra, a.ar_naziv,
         a.ar_jmj, a.ar_grupa_fk, ga.ga_name, a.ar_pdv_fk, a.ar_cijena_vpc, a.ar_cijena_mpc_1, a.ar_cijena_mpc_2,
         a.ar_cijena_mpc_3, a.ar_min_kol, a.ar_povratna_naknada, g.gpdv_name, g.gpdv_postotak
  FROM INVENTURA_STAVKE st
    LEFT JOIN ARTIKLI a ON a.ar_id_pk = st.is_ar_id_fk
    LEFT JOIN GRUPE_ARTIKALA ga ON ga.ga_id_pk = a.ar_grupa_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = st.is_pdv_id_fk
  WHERE st.is_iz_id_fk = p_iz_id_pk
  ORDER BY st.is_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Get_INIT_INVENTURA(INOUT p_RetVal INT)
BEGIN
  DECLARE v_id INT DEFAULT NULL;
  SET v_id = (SELECT iz_id_pk FROM INVENTURA_ZAGLAVLJE WHERE IFNULL(iz_proknjizeno, 0) = 0 ORDER BY iz_id_pk LIMIT 1);
  IF v_id IS NULL THEN
    SET p_RetVal = (SELECT IFNULL(MAX(iz_broj), 0) + 1 FROM INVENTURA_ZAGLAVLJE);
  ELSE
    SET p_RetVal = (SELECT iz_broj FROM INVENTURA_ZAGLAVLJE WHERE iz_id_pk = v_id);
  END IF;
  CALL Skladiste_sub_INVENTURA_DOKUMENT(v_id);
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Get_INVENTURA_BY_ID(IN p_iz_id_pk INT)
BEGIN
  CALL Skladiste_sub_INVENTURA_DOKUMENT(p_iz_id_pk);
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Set_INVENTURA_WRITE_MODE(INOUT p_RetVal INT, IN p_iz_id_pk INT)
BEGIN
  IF NOT EXISTS (SELECT 1 FROM INVENTURA_ZAGLAVLJE WHERE iz_id_pk = p_iz_id_pk)
     OR EXISTS (SELECT 1 FROM INVENTURA_ZAGLAVLJE WHERE IFNULL(iz_proknjizeno, 0) = 0 AND iz_id_pk <> p_iz_id_pk) THEN
    SET p_RetVal = 0;
  ELSE
    UPDATE INVENTURA_ZAGLAVLJE SET iz_proknjizeno = 0 WHERE iz_id_pk = p_iz_id_pk;
    SET p_RetVal = 1;
  END IF;
END
GO
-- Skladiste_Get_INVENTURA_LIST: proknjizene inventure razdoblja; rekapitulacija razlike nabave (OSNOVICA) i
-- zaduzenja (TOTAL) po grupama PDV-a; ostatak racuna cls_sklad_INVENTURA_List.
CREATE OR REPLACE PROCEDURE Skladiste_Get_INVENTURA_LIST(IN p_day_start DATETIME, IN p_day_end DATETIME)
BEGIN
  SET p_day_start = IFNULL(p_day_start, '1900-01-01');
  SET p_day_end = IFNULL(p_day_end, '2100-01-01');
  SELECT z.iz_id_pk, z.iz_broj, z.iz_datetime, z.iz_napomena, z.iz_tot_pros_nab_vpc, z.iz_tot_pov_naknada, z.iz_vpc,
         z.iz_pdv, z.iz_mpc, z.iz_zat_tot_pros_nab_vpc, z.iz_zat_pov_naknada, z.iz_zat_vpc, z.iz_zat_pdv, z.iz_zat_mpc,
         z.iz_proknjizeno
  FROM INVENTURA_ZAGLAVLJE z
  WHERE z.iz_proknjizeno = 1 AND z.iz_datetime BETWEEN p_day_start AND p_day_end
  ORDER BY z.iz_broj, z.iz_id_pk;
  SELECT st.is_pdv_id_fk, g.gpdv_name, g.gpdv_postotak, SUM(st.is_tot_pros_nab_vpc) AS OSNOVICA
  FROM INVENTURA_ZAGLAVLJE z
    JOIN INVENTURA_STAVKE st ON st.is_iz_id_fk = z.iz_id_pk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = st.is_pdv_id_fk
  WHERE z.iz_proknjizeno = 1 AND z.iz_datetime BETWEEN p_day_start AND p_day_end
  GROUP BY st.is_pdv_id_fk, g.gpdv_name, g.gpdv_postotak;
  SELECT st.is_pdv_id_fk, g.gpdv_name, g.gpdv_postotak, SUM(st.is_tot_ukupno) AS TOTAL
  FROM INVENTURA_ZAGLAVLJE z
    JOIN INVENTURA_STAVKE st ON st.is_iz_id_fk = z.iz_id_pk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = st.is_pdv_id_fk
  WHERE z.iz_proknjizeno = 1 AND z.iz_datetime BETWEEN p_day_start AND p_day_end
  GROUP BY st.is_pdv_id_fk, g.gpdv_name, g.gpdv_postotak;
END
GO
-- Skladiste_sub_INVENTURA_STAVKE: stavke inventure zamjenjuje stavkama iz Stavke_DTable.
CREATE OR REPLACE PROCEDURE Skladiste_sub_INVENTURA_STAVKE(IN p_iz_id_pk INT)
BEGIN
  DELETE FROM INVENTURA_STAVKE WHERE is_iz_id_fk = p_iz_id_pk;
  INSERT INTO INVENTURA_STAVKE (is_iz_id_fk, is_ar_id_fk, is_kol_blagajna, is_kol_zatecena, is_kol_razlika,
      is_pros_nab_vpc, is_vpc, is_pdv_id_fk, is_mpc, is_tot_pros_nab_vpc, is_tot_osnovica, is_tot_pdv, is_tot_ukupno,
      is_pov_naknada, is_tot_pov_naknada, is_zat_tot_pros_nab_vpc, is_zat_osnovica, is_zat_pdv, is_zat_ukupno,
      is_zat_pov_naknada)
  SELECT p_iz_id_pk, is_ar_id_fk, is_kol_blagajna, is_kol_zatecena, is_kol_razlika, is_pros_nab_vpc, is_vpc,
      is_pdv_id_fk, is_mpc, is_tot_pros_nab_vpc, is_tot_osnovica, is_tot_pdv, is_tot_ukupno, is_pov_naknada,
      is_tot_pov_naknada, is_zat_tot_pros_nab_vpc, is_zat_osnovica, is_zat_pdv, is_zat_ukupno, is_zat_pov_naknada
  FROM Stavke_DTable;
END
GO
-- Skladiste_Insert_INVENTURA_ALL: inventura dobiva sljedeci broj; @RetVal_ID i @RetVal_BROJ. @iz_proknjizeno stize
-- kao broj (0/1).
CREATE OR REPLACE PROCEDURE Skladiste_Insert_INVENTURA_ALL(INOUT p_RetVal_ID INT, INOUT p_RetVal_BROJ INT,
    IN p_iz_datetime DATETIME, IN p_iz_napomena VARCHAR(100), IN p_iz_tot_pros_nab_vpc DECIMAL(18,2),
    IN p_iz_vpc DECIMAL(18,2), IN p_iz_pdv DECIMAL(18,2), IN p_iz_mpc DECIMAL(18,2), IN p_iz_proknjizeno DECIMAL(18,2),
    IN p_iz_tot_pov_naknada DECIMAL(18,2), IN p_iz_zat_tot_pros_nab_vpc DECIMAL(18,2), IN p_iz_zat_vpc DECIMAL(18,2),
    IN p_iz_zat_pdv DECIMAL(18,2), IN p_iz_zat_mpc DECIMAL(18,2), IN p_iz_zat_pov_naknada DECIMAL(18,2))
COMMENT '@Stavke_DTable udt_INVENTURA_STAVKE'
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  SET p_RetVal_BROJ = (SELECT IFNULL(MAX(iz_broj), 0) + 1 FROM INVENTURA_ZAGLAVLJE);
  INSERT INTO INVENTURA_ZAGLAVLJE (iz_broj, iz_datetime, iz_napomena, iz_tot_pros_nab_vpc, iz_vpc, iz_pdv, iz_mpc,
      iz_proknjizeno, iz_tot_pov_naknada, iz_zat_tot_pros_nab_vpc, iz_zat_vpc, iz_zat_pdv, iz_zat_mpc, iz_zat_pov_naknada)
  VALUES (p_RetVal_BROJ, p_iz_datetime, p_iz_napomena, p_iz_tot_pros_nab_vpc, p_iz_vpc, p_iz_pdv, p_iz_mpc,
      IFNULL(p_iz_proknjizeno, 0) <> 0, p_iz_tot_pov_naknada, p_iz_zat_tot_pros_nab_vpc, p_iz_zat_vpc, p_iz_zat_pdv,
      p_iz_zat_mpc, p_iz_zat_pov_naknada);
  SET p_RetVal_ID = LAST_INSERT_ID();
  CALL Skladiste_sub_INVENTURA_STAVKE(p_RetVal_ID);
  COMMIT;
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Update_INVENTURA_ALL(IN p_iz_id_pk INT, IN p_iz_datetime DATETIME,
    IN p_iz_napomena VARCHAR(100), IN p_iz_tot_pros_nab_vpc DECIMAL(18,2), IN p_iz_vpc DECIMAL(18,2),
    IN p_iz_pdv DECIMAL(18,2), IN p_iz_mpc DECIMAL(18,2), IN p_iz_proknjizeno DECIMAL(18,2),
    IN p_iz_zat_tot_pros_nab_vpc DECIMAL(18,2), IN p_iz_tot_pov_naknada DECIMAL(18,2), IN p_iz_zat_vpc DECIMAL(18,2),
    IN p_iz_zat_pdv DECIMAL(18,2), IN p_iz_zat_mpc DECIMAL(18,2), IN p_iz_zat_pov_naknada DECIMAL(18,2))
COMMENT '@Stavke_DTable udt_INVENTURA_STAVKE'
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  UPDATE INVENTURA_ZAGLAVLJE SET iz_datetime = p_iz_datetime, iz_napomena = p_iz_napomena,
      iz_tot_pros_nab_vpc = p_iz_tot_pros_nab_vpc, iz_vpc = p_iz_vpc, iz_pdv = p_iz_pdv, iz_mpc = p_iz_mpc,
      iz_proknjizeno = IFNULL(p_iz_proknjizeno, 0) <> 0, iz_tot_pov_naknada = p_iz_tot_pov_naknada,
      iz_zat_tot_pros_nab_vpc = p_iz_zat_tot_pros_nab_vpc, iz_zat_vpc = p_iz_zat_vpc, iz_zat_pdv = p_iz_zat_pdv,
      iz_zat_mpc = p_iz_zat_mpc, iz_zat_pov_naknada = p_iz_zat_pov_naknada
  WHERE iz_id_pk = p_iz_id_pk;
  IF EXISTS (SELECT 1 FROM INVENTURA_ZAGLAVLJE WHERE iz_id_pk = p_iz_id_pk) THEN
    CALL Skladiste_sub_INVENTURA_STAVKE(p_iz_id_pk);
  END IF;
  COMMIT;
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Delete_INVENTURA_ALL(IN p_iz_id_pk INT)
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  DELETE FROM INVENTURA_STAVKE WHERE is_iz_id_fk = p_iz_id_pk;
  DELETE FROM INVENTURA_ZAGLAVLJE WHERE iz_id_pk = p_iz_id_pk;
  COMMIT;
END
GO
-- ZAPISNICI O PROMJENI CIJENA (ZPC)
-- Stavka: stara i nova cijena (VPC, grupa PDV-a, MPC), kolicina na skladistu i razlika vrijednosti zaliha
-- (pcs_ar_zaduzenje_* = kolicina x (nova - stara cijena)). Knjizenjem ZPC-a artikal dobiva nove cijene.
-- Skladiste_sub_PROMJENA_CIJENE_DOKUMENT: zaglavlje ZPC-a (0 ili 1 redak) i njegove stavke (uvijek drugi skup).
CREATE OR REPLACE PROCEDURE Skladiste_sub_PROMJENA_CIJENE_DOKUMENT(IN p_pcz_id_pk INT)
BEGIN
  SELECT z.pcz_id_pk, z.pcz_broj, z.pcz_nadnevak, z.pcz_pr_id_fk, p.pr_broj, p.pr_sys_broj, z.pcz_description,
         z.pcz_proknjizeno, z.pcz_zaduzenje_vpc, z.pcz_zaduzenje_pdv, z.pcz_zaduzenje_mpc
  FROM PROMJENA_CIJENE_ZAGLAVLJE z
    LEFT JOIN PRIMKA_ZAGLAVLJE p ON p.pr_id_pk = z.pcz_pr_id_fk
  WHERE z.pcz_id_pk = p_pcz_id_pk;
  SELECT st.pcs_id_pk, st.pcs_pcz_id_fk, st.pcs_ar_id_fk, st.pcs_ar_old_price_vpc, st.pcs_ar_old_pdv_id,
         st.pcs_ar_old_price_mpc, st.pcs_ar_new_price_vpc, st.pcs_ar_new_pdv_id, st.pcs_ar_new_price_mpc,
         st.pcs_ar_kolicina_skladiste, st.pcs_ar_zaduzenje_vpc, st.pcs_ar_zaduzenje_pdv, st.pcs_ar_zaduzenje_mpc,
         a.ar_sifra, a.ar_naziv, a.ar_jmj, a.ar_grupa_fk, ga.ga_name, g.gpdv_name, g.gpdv_postotak,
         go.gpdv_name AS gpdv_old_name, go.gpdv_postotak AS gpdv_old_postotak, gn.gpdv_name AS gpdv_new_name,
         gn.gpdv_postotak AS gpdv_new_postotak
  FROM PROMJENA_CIJENE_STAVKE st
    LEFT JOIN ARTIKLI a ON a.ar_id_pk = st.pcs_ar_id_fk
    LEFT JOIN GRUPE_ARTIKALA ga ON ga.ga_id_pk = a.ar_grupa_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = a.ar_pdv_fk
    LEFT JOIN GRUPE_PDV go ON go.gpdv_id_pk = st.pcs_ar_old_pdv_id
    LEFT JOIN GRUPE_PDV gn ON gn.gpdv_id_pk = st.pcs_ar_new_pdv_id
  WHERE st.pcs_pcz_id_fk = p_pcz_id_pk
  ORDER BY st.pcs_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Get_INIT_PROMJENA_CIJENE(INOUT p_RetVal INT)
BEGIN
  DECLARE v_id INT DEFAULT NULL;
  SET v_id = (SELECT pcz_id_pk FROM PROMJENA_CIJENE_ZAGLAVLJE WHERE IFNULL(pcz_proknjizeno, 0) = 0
              ORDER BY pcz_id_pk LIMIT 1);
  IF v_id IS NULL THEN
    SET p_RetVal = (SELECT IFNULL(MAX(pcz_broj), 0) + 1 FROM PROMJENA_CIJENE_ZAGLAVLJE);
  ELSE
    SET p_RetVal = (SELECT pcz_broj FROM PROMJENA_CIJENE_ZAGLAVLJE WHERE pcz_id_pk = v_id);
  END IF;
  CALL Skladiste_sub_PROMJENA_CIJENE_DOKUMENT(v_id);
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Get_PROMJENA_CIJENE_BY_ID(IN p_pcz_id_pk INT)
BEGIN
  CALL Skladiste_sub_PROMJENA_CIJENE_DOKUMENT(p_pcz_id_pk);
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Set_PROMJENA_CIJENE_WRITE_MODE(INOUT p_RetVal INT, IN p_pcz_id_pk INT)
BEGIN
  IF NOT EXISTS (SELECT 1 FROM PROMJENA_CIJENE_ZAGLAVLJE WHERE pcz_id_pk = p_pcz_id_pk)
     OR EXISTS (SELECT 1 FROM PROMJENA_CIJENE_ZAGLAVLJE WHERE IFNULL(pcz_proknjizeno, 0) = 0
                AND pcz_id_pk <> p_pcz_id_pk) THEN
    SET p_RetVal = 0;
  ELSE
    UPDATE PROMJENA_CIJENE_ZAGLAVLJE SET pcz_proknjizeno = 0 WHERE pcz_id_pk = p_pcz_id_pk;
    SET p_RetVal = 1;
  END IF;
END
GO
-- Skladiste_Get_PROMJENA_CIJENE_LIST: proknjizeni ZPC-ovi razdoblja; rekapitulacija stare i nove vrijednosti zaliha
-- (TOTAL = kolicina x MPC) po staroj odnosno novoj grupi PDV-a; ostatak racuna cls_sklad_ZPC_List.
CREATE OR REPLACE PROCEDURE Skladiste_Get_PROMJENA_CIJENE_LIST(IN p_day_start DATETIME, IN p_day_end DATETIME)
BEGIN
  SET p_day_start = IFNULL(p_day_start, '1900-01-01');
  SET p_day_end = IFNULL(p_day_end, '2100-01-01');
  SELECT z.pcz_id_pk, z.pcz_pr_id_fk, z.pcz_broj, z.pcz_nadnevak, z.pcz_description, z.pcz_zaduzenje_vpc,
         z.pcz_zaduzenje_pdv, z.pcz_zaduzenje_mpc, z.pcz_proknjizeno, p.pr_sys_broj, p.pr_broj
  FROM PROMJENA_CIJENE_ZAGLAVLJE z
    LEFT JOIN PRIMKA_ZAGLAVLJE p ON p.pr_id_pk = z.pcz_pr_id_fk
  WHERE z.pcz_proknjizeno = 1 AND z.pcz_nadnevak BETWEEN p_day_start AND p_day_end
  ORDER BY z.pcz_broj, z.pcz_id_pk;
  SELECT st.pcs_ar_old_pdv_id, g.gpdv_name, g.gpdv_postotak,
         SUM(ROUND(IFNULL(st.pcs_ar_kolicina_skladiste, 0) * IFNULL(st.pcs_ar_old_price_mpc, 0), 2)) AS TOTAL
  FROM PROMJENA_CIJENE_ZAGLAVLJE z
    JOIN PROMJENA_CIJENE_STAVKE st ON st.pcs_pcz_id_fk = z.pcz_id_pk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = st.pcs_ar_old_pdv_id
  WHERE z.pcz_proknjizeno = 1 AND z.pcz_nadnevak BETWEEN p_day_start AND p_day_end
  GROUP BY st.pcs_ar_old_pdv_id, g.gpdv_name, g.gpdv_postotak;
  SELECT st.pcs_ar_new_pdv_id, g.gpdv_name, g.gpdv_postotak,
         SUM(ROUND(IFNULL(st.pcs_ar_kolicina_skladiste, 0) * IFNULL(st.pcs_ar_new_price_mpc, 0), 2)) AS TOTAL
  FROM PROMJENA_CIJENE_ZAGLAVLJE z
    JOIN PROMJENA_CIJENE_STAVKE st ON st.pcs_pcz_id_fk = z.pcz_id_pk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = st.pcs_ar_new_pdv_id
  WHERE z.pcz_proknjizeno = 1 AND z.pcz_nadnevak BETWEEN p_day_start AND p_day_end
  GROUP BY st.pcs_ar_new_pdv_id, g.gpdv_name, g.gpdv_postotak;
END
GO
-- Skladiste_sub_PROMJENA_CIJENE_STAVKE: stavke ZPC-a zamjenjuje stavkama iz Stavke_DTable.
CREATE OR REPLACE PROCEDURE Skladiste_sub_PROMJENA_CIJENE_STAVKE(IN p_pcz_id_pk INT)
BEGIN
  DELETE FROM PROMJENA_CIJENE_STAVKE WHERE pcs_pcz_id_fk = p_pcz_id_pk;
  INSERT INTO PROMJENA_CIJENE_STAVKE (pcs_pcz_id_fk, pcs_ar_id_fk, pcs_ar_old_price_vpc, pcs_ar_old_pdv_id,
      pcs_ar_old_price_mpc, pcs_ar_new_price_vpc, pcs_ar_new_pdv_id, pcs_ar_new_price_mpc, pcs_ar_kolicina_skladiste,
      pcs_ar_zaduzenje_vpc, pcs_ar_zaduzenje_pdv, pcs_ar_zaduzenje_mpc)
  SELECT p_pcz_id_pk, pcs_ar_id_fk, pcs_ar_old_price_vpc, pcs_ar_old_pdv_id, pcs_ar_old_price_mpc, pcs_ar_new_price_vpc,
      pcs_ar_new_pdv_id, pcs_ar_new_price_mpc, pcs_ar_kolicina_skladiste, pcs_ar_zaduzenje_vpc, pcs_ar_zaduzenje_pdv,
      pcs_ar_zaduzenje_mpc
  FROM Stavke_DTable;
END
GO
-- Skladiste_Insert_PROMJENA_CIJENE_ALL: bez @pcz_broj ZPC dobiva sljedeci broj; @RetVal_ID i @RetVal_BROJ.
CREATE OR REPLACE PROCEDURE Skladiste_Insert_PROMJENA_CIJENE_ALL(INOUT p_RetVal_ID INT, INOUT p_RetVal_BROJ INT,
    IN p_pcz_broj INT, IN p_pcz_pr_id_fk INT, IN p_pcz_nadnevak DATETIME, IN p_pcz_description VARCHAR(50),
    IN p_pcz_zaduzenje_vpc DECIMAL(18,2), IN p_pcz_zaduzenje_pdv DECIMAL(18,2), IN p_pcz_zaduzenje_mpc DECIMAL(18,2),
    IN p_pcz_proknjizeno BOOLEAN)
COMMENT '@Stavke_DTable udt_PROMJENA_CIJENE_STAVKE'
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  SET p_RetVal_BROJ = IFNULL(p_pcz_broj, (SELECT IFNULL(MAX(pcz_broj), 0) + 1 FROM PROMJENA_CIJENE_ZAGLAVLJE));
  INSERT INTO PROMJENA_CIJENE_ZAGLAVLJE (pcz_broj, pcz_pr_id_fk, pcz_nadnevak, pcz_description, pcz_zaduzenje_vpc,
      pcz_zaduzenje_pdv, pcz_zaduzenje_mpc, pcz_proknjizeno)
  VALUES (p_RetVal_BROJ, p_pcz_pr_id_fk, IFNULL(p_pcz_nadnevak, NOW()), p_pcz_description, p_pcz_zaduzenje_vpc,
      p_pcz_zaduzenje_pdv, p_pcz_zaduzenje_mpc, IFNULL(p_pcz_proknjizeno, 0));
  SET p_RetVal_ID = LAST_INSERT_ID();
  CALL Skladiste_sub_PROMJENA_CIJENE_STAVKE(p_RetVal_ID);
  COMMIT;
END
GO
-- Skladiste_Update_PROMJENA_CIJENE_ALL / Insert: ZPC biljezi stare i nove cijene i razliku vrijednosti zalihe; cijene
-- artikala ne mijenja (mijenja ih pozivatelj, kao primka i cjenik, jednom).
CREATE OR REPLACE PROCEDURE Skladiste_Update_PROMJENA_CIJENE_ALL(IN p_pcz_id_pk INT, IN p_pcz_broj INT,
    IN p_pcz_pr_id_fk INT, IN p_pcz_nadnevak DATETIME, IN p_pcz_description VARCHAR(50),
    IN p_pcz_zaduzenje_vpc DECIMAL(18,2), IN p_pcz_zaduzenje_pdv DECIMAL(18,2), IN p_pcz_zaduzenje_mpc DECIMAL(18,2),
    IN p_pcz_proknjizeno BOOLEAN)
COMMENT '@Stavke_DTable udt_PROMJENA_CIJENE_STAVKE'
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  IF EXISTS (SELECT 1 FROM PROMJENA_CIJENE_ZAGLAVLJE WHERE pcz_id_pk = p_pcz_id_pk) THEN
    UPDATE PROMJENA_CIJENE_ZAGLAVLJE SET pcz_broj = IFNULL(p_pcz_broj, pcz_broj), pcz_pr_id_fk = p_pcz_pr_id_fk,
        pcz_nadnevak = IFNULL(p_pcz_nadnevak, pcz_nadnevak), pcz_description = p_pcz_description,
        pcz_zaduzenje_vpc = p_pcz_zaduzenje_vpc, pcz_zaduzenje_pdv = p_pcz_zaduzenje_pdv,
        pcz_zaduzenje_mpc = p_pcz_zaduzenje_mpc, pcz_proknjizeno = IFNULL(p_pcz_proknjizeno, 0)
    WHERE pcz_id_pk = p_pcz_id_pk;
    CALL Skladiste_sub_PROMJENA_CIJENE_STAVKE(p_pcz_id_pk);
  END IF;
  COMMIT;
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Delete_PROMJENA_CIJENE_ALL(IN p_pcz_id_pk INT)
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  DELETE FROM PROMJENA_CIJENE_STAVKE WHERE pcs_pcz_id_fk = p_pcz_id_pk;
  DELETE FROM PROMJENA_CIJENE_ZAGLAVLJE WHERE pcz_id_pk = p_pcz_id_pk;
  COMMIT;
END
GO

-- NARUDZBENICE
-- Skladiste_sub_NARUDZBENICA_DOKUMENT: zaglavlje narudzbenice (0 ili 1 redak) i njene stavke (uvijek drugi skup).
CREATE OR REPLACE PROCEDURE Skladiste_sub_NARUDZBENICA_DOKUMENT(IN p_nz_id_pk INT)
BEGIN
  SELECT z.nz_id_pk, z.nz_broj, z.nz_nadnevak, z.nz_dj_id_fk, d.dj_name, z.nz_napomena, z.nz_flag, z.nz_proknjizeno
  FROM NARUDZBENICA_ZAGLAVLJE z
    LEFT JOIN DJELATNICI d ON d.dj_id_pk = z.nz_dj_id_fk
  WHERE z.nz_id_pk = p_nz_id_pk;
  SELECT st.ns_id_pk, st.ns_nz_id_fk, st.ns_artikal_id_fk, st.ns_kolicina, a.ar_id_pk, a.ar_sifra, a.ar_naziv,
         a.ar_jmj, a.ar_grupa_fk, ga.ga_name
  FROM NARUDZBENICA_STAVKE st
    LEFT JOIN ARTIKLI a ON a.ar_id_pk = st.ns_artikal_id_fk
    LEFT JOIN GRUPE_ARTIKALA ga ON ga.ga_id_pk = a.ar_grupa_fk
  WHERE st.ns_nz_id_fk = p_nz_id_pk
  ORDER BY st.ns_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Get_INIT_NARUDZBENICA(INOUT p_RetVal INT)
BEGIN
  DECLARE v_id INT DEFAULT NULL;
  SET v_id = (SELECT nz_id_pk FROM NARUDZBENICA_ZAGLAVLJE WHERE IFNULL(nz_proknjizeno, 0) = 0 ORDER BY nz_id_pk LIMIT 1);
  IF v_id IS NULL THEN
    SET p_RetVal = (SELECT IFNULL(MAX(nz_broj), 0) + 1 FROM NARUDZBENICA_ZAGLAVLJE);
  ELSE
    SET p_RetVal = (SELECT nz_broj FROM NARUDZBENICA_ZAGLAVLJE WHERE nz_id_pk = v_id);
  END IF;
  CALL Skladiste_sub_NARUDZBENICA_DOKUMENT(v_id);
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Get_NARUDZBENICA_BY_ID(IN p_nz_id_pk INT)
BEGIN
  CALL Skladiste_sub_NARUDZBENICA_DOKUMENT(p_nz_id_pk);
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Set_NARUDZBENICA_WRITE_MODE(INOUT p_RetVal INT, IN p_nz_id_pk INT)
BEGIN
  IF NOT EXISTS (SELECT 1 FROM NARUDZBENICA_ZAGLAVLJE WHERE nz_id_pk = p_nz_id_pk)
     OR EXISTS (SELECT 1 FROM NARUDZBENICA_ZAGLAVLJE WHERE IFNULL(nz_proknjizeno, 0) = 0 AND nz_id_pk <> p_nz_id_pk) THEN
    SET p_RetVal = 0;
  ELSE
    UPDATE NARUDZBENICA_ZAGLAVLJE SET nz_proknjizeno = 0 WHERE nz_id_pk = p_nz_id_pk;
    SET p_RetVal = 1;
  END IF;
END
GO
-- Skladiste_Get_NARUDZBENICA_ZAGLAVLJE: proknjizene narudzbenice razdoblja.
CREATE OR REPLACE PROCEDURE Skladiste_Get_NARUDZBENICA_ZAGLAVLJE(IN p_day_start DATETIME, IN p_day_end DATETIME)
BEGIN
  SET p_day_start = IFNULL(p_day_start, '1900-01-01');
  SET p_day_end = IFNULL(p_day_end, '2100-01-01');
  SELECT z.nz_id_pk, z.nz_broj, z.nz_nadnevak, z.nz_dj_id_fk, d.dj_name, z.nz_napomena, z.nz_flag, z.nz_proknjizeno
  FROM NARUDZBENICA_ZAGLAVLJE z
    LEFT JOIN DJELATNICI d ON d.dj_id_pk = z.nz_dj_id_fk
  WHERE z.nz_proknjizeno = 1 AND z.nz_nadnevak BETWEEN p_day_start AND p_day_end
  ORDER BY z.nz_broj, z.nz_id_pk;
END
GO
-- Skladiste_sub_NARUDZBENICA_STAVKE: stavke narudzbenice zamjenjuje stavkama iz Stavke_DTable.
CREATE OR REPLACE PROCEDURE Skladiste_sub_NARUDZBENICA_STAVKE(IN p_nz_id_pk INT)
BEGIN
  DELETE FROM NARUDZBENICA_STAVKE WHERE ns_nz_id_fk = p_nz_id_pk;
  INSERT INTO NARUDZBENICA_STAVKE (ns_nz_id_fk, ns_artikal_id_fk, ns_kolicina)
  SELECT p_nz_id_pk, ns_artikal_id_fk, ns_kolicina FROM Stavke_DTable;
END
GO
-- Skladiste_Insert_NARUDZBENICA_ALL: narudzbenica dobiva sljedeci broj; @RetVal_ID i @RetVal_BROJ.
CREATE OR REPLACE PROCEDURE Skladiste_Insert_NARUDZBENICA_ALL(INOUT p_RetVal_ID INT, INOUT p_RetVal_BROJ INT,
    IN p_nz_nadnevak DATETIME, IN p_nz_dj_id_fk INT, IN p_nz_napomena VARCHAR(50), IN p_nz_flag BOOLEAN,
    IN p_nz_proknjizeno BOOLEAN)
COMMENT '@Stavke_DTable udt_NARUDZBENICA_STAVKE'
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  SET p_RetVal_BROJ = (SELECT IFNULL(MAX(nz_broj), 0) + 1 FROM NARUDZBENICA_ZAGLAVLJE);
  INSERT INTO NARUDZBENICA_ZAGLAVLJE (nz_broj, nz_nadnevak, nz_dj_id_fk, nz_napomena, nz_flag, nz_proknjizeno)
  VALUES (p_RetVal_BROJ, p_nz_nadnevak, p_nz_dj_id_fk, p_nz_napomena, IFNULL(p_nz_flag, 0), IFNULL(p_nz_proknjizeno, 0));
  SET p_RetVal_ID = LAST_INSERT_ID();
  CALL Skladiste_sub_NARUDZBENICA_STAVKE(p_RetVal_ID);
  COMMIT;
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Update_NARUDZBENICA_ALL(IN p_nz_id_pk INT, IN p_nz_broj INT,
    IN p_nz_nadnevak DATETIME, IN p_nz_dj_id_fk INT, IN p_nz_napomena VARCHAR(50), IN p_nz_flag BOOLEAN,
    IN p_nz_proknjizeno BOOLEAN)
COMMENT '@Stavke_DTable udt_NARUDZBENICA_STAVKE'
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  UPDATE NARUDZBENICA_ZAGLAVLJE SET nz_broj = IFNULL(p_nz_broj, nz_broj), nz_nadnevak = p_nz_nadnevak,
      nz_dj_id_fk = p_nz_dj_id_fk, nz_napomena = p_nz_napomena, nz_flag = IFNULL(p_nz_flag, 0),
      nz_proknjizeno = IFNULL(p_nz_proknjizeno, 0)
  WHERE nz_id_pk = p_nz_id_pk;
  IF EXISTS (SELECT 1 FROM NARUDZBENICA_ZAGLAVLJE WHERE nz_id_pk = p_nz_id_pk) THEN
    CALL Skladiste_sub_NARUDZBENICA_STAVKE(p_nz_id_pk);
  END IF;
  COMMIT;
END
GO
CREATE OR REPLACE PROCEDURE Skladiste_Delete_NARUDZBENICA_ALL(IN p_nz_id_pk INT)
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  DELETE FROM NARUDZBENICA_STAVKE WHERE ns_nz_id_fk = p_nz_id_pk;
  DELETE FROM NARUDZBENICA_ZAGLAVLJE WHERE nz_id_pk = p_nz_id_pk;
  COMMIT;
END
GO

-- POCETNO STANJE
CREATE OR REPLACE PROCEDURE Skladiste_Get_POCETNO_STANJE()
BEGIN
  SELECT ps.ps_id_pk, ps.ps_ar_id_fk, ps.ps_pdv_id_fk, ps.ps_pov_naknada, ps.ps_vpc_nabavna, ps.ps_nabava_ukupno_pdv,
         ps.ps_nabava_ukupno_vpc, ps.ps_vpc, ps.ps_mpc, ps.ps_kolicina, ps.ps_zaduzenje_vpc, ps.ps_zaduzenje_pdv,
         ps.ps_zaduzenje_mpc, ps.ps_uk_pov_naknada, a.ar_id_pk, a.ar_sifra, a.ar_naziv, a.ar_jmj, a.ar_grupa_fk, ga.ga_name,
         a.ar_pdv_fk, a.ar_cijena_vpc, a.ar_cijena_mpc_1, a.ar_povratna_naknada, g.gpdv_id_pk, g.gpdv_name, g.gpdv_postotak
  FROM POCETNO_STANJE ps
    LEFT JOIN ARTIKLI a ON a.ar_id_pk = ps.ps_ar_id_fk
    LEFT JOIN GRUPE_ARTIKALA ga ON ga.ga_id_pk = a.ar_grupa_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = ps.ps_pdv_id_fk
  ORDER BY a.ar_naziv, ps.ps_id_pk;
END
GO
-- Skladiste_Update_POCETNO_STANJE_ALL: pocetno stanje postaje ono iz Stavke_DTable (i prijenos u novu godinu).
CREATE OR REPLACE PROCEDURE Skladiste_Update_POCETNO_STANJE_ALL()
COMMENT '@Stavke_DTable udt_POCETNO_STANJE'
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  DELETE FROM POCETNO_STANJE;
  INSERT INTO POCETNO_STANJE (ps_ar_id_fk, ps_pdv_id_fk, ps_pov_naknada, ps_vpc_nabavna, ps_nabava_ukupno_pdv,
      ps_nabava_ukupno_vpc, ps_vpc, ps_mpc, ps_kolicina, ps_zaduzenje_vpc, ps_zaduzenje_pdv, ps_zaduzenje_mpc,
      ps_uk_pov_naknada)
  SELECT ps_ar_id_fk, ps_pdv_id_fk, ps_pov_naknada, ps_vpc_nabavna, ps_nabava_ukupno_pdv, ps_nabava_ukupno_vpc, ps_vpc,
      ps_mpc, ps_kolicina, ps_zaduzenje_vpc, ps_zaduzenje_pdv, ps_zaduzenje_mpc, ps_uk_pov_naknada
  FROM Stavke_DTable
  WHERE ps_ar_id_fk IS NOT NULL;
  COMMIT;
END
GO
-- Skladiste_Set_ZAMJENA_ARTIKLA_SKLAD_DOKUMENTI: u odabranim vrstama skladisnih dokumenata artikal @artikal_id_old
-- zamjenjuje artiklom @artikal_id_new (vrsta koju pozivatelj ne posalje ostaje kakva je).
CREATE OR REPLACE PROCEDURE Skladiste_Set_ZAMJENA_ARTIKLA_SKLAD_DOKUMENTI(IN p_artikal_id_old INT, IN p_artikal_id_new INT,
    IN p_use_primke BOOLEAN, IN p_use_izdatnice BOOLEAN, IN p_use_zpc BOOLEAN, IN p_use_inventure BOOLEAN)
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  IF IFNULL(p_use_primke, 0) = 1 THEN
    UPDATE PRIMKA_STAVKE SET ps_ar_id_fk = p_artikal_id_new WHERE ps_ar_id_fk = p_artikal_id_old;
  END IF;
  IF IFNULL(p_use_izdatnice, 0) = 1 THEN
    UPDATE IZDATNICA_STAVKE SET is_ar_id_fk = p_artikal_id_new WHERE is_ar_id_fk = p_artikal_id_old;
  END IF;
  IF IFNULL(p_use_zpc, 0) = 1 THEN
    UPDATE PROMJENA_CIJENE_STAVKE SET pcs_ar_id_fk = p_artikal_id_new WHERE pcs_ar_id_fk = p_artikal_id_old;
  END IF;
  IF IFNULL(p_use_inventure, 0) = 1 THEN
    UPDATE INVENTURA_STAVKE SET is_ar_id_fk = p_artikal_id_new WHERE is_ar_id_fk = p_artikal_id_old;
  END IF;
  COMMIT;
END
GO
-- IZVJESCA SKLADISTA
-- Skladiste_sub_ARTIKAL: jedan artikal sa svojom grupom, grupom PDV-a i kategorijom.
CREATE OR REPLACE PROCEDURE Skladiste_sub_ARTIKAL(IN p_ar_id_pk INT)
BEGIN
  SELECT a.ar_id_pk, a.ar_sifra, a.ar_kpd_sifra, a.ar_barcode, a.ar_naziv, a.ar_jmj, a.ar_pdv_fk, a.ar_cijena_vpc,
         a.ar_cijena_mpc_1, a.ar_cijena_mpc_2, a.ar_cijena_mpc_3, a.ar_min_kol, a.ar_grupa_fk, a.ar_povratna_naknada,
         a.ar_description, a.ar_color_index, a.ar_size_index, a.ar_is_active, a.ar_kat_id_fk, a.ar_kalo, ga.ga_name,
         g.gpdv_id_pk, g.gpdv_name, g.gpdv_postotak, g.gpdv_type, g.gpdv_text_porezne_obveze, k.syak_name
  FROM ARTIKLI a
    LEFT JOIN GRUPE_ARTIKALA ga ON ga.ga_id_pk = a.ar_grupa_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = a.ar_pdv_fk
    LEFT JOIN SYS_ARTIKAL_KATEGORIJA k ON k.syak_id_pk = a.ar_kat_id_fk
  WHERE a.ar_id_pk = p_ar_id_pk;
END
GO
-- Skladiste_Get_ARTIKAL_INFO: kolicine jednog artikla u razdoblju (pocetno stanje, primke, izdatnice, razlike
-- inventura, racuni) i nabavne vrijednosti; stanje = pocetno + primke + inventure - izdatnice - racuni. Skupovi:
-- artikal, proknjizene stavke primki artikla od najstarije (zadnja = zadnja nabavna cijena).
CREATE OR REPLACE PROCEDURE Skladiste_Get_ARTIKAL_INFO(INOUT p_RetVal_pocstanje_kolicina DECIMAL(18,3),
    INOUT p_RetVal_pocstanje_jedinicna_nabava_vpc DECIMAL(18,2), INOUT p_RetVal_primke_kolicina DECIMAL(18,3),
    INOUT p_RetVal_primke_uk_nabava_vpc DECIMAL(18,2), INOUT p_RetVal_izdatnice_kolicina DECIMAL(18,3),
    INOUT p_RetVal_izdatnice_uk_nabava_vpc DECIMAL(18,2), INOUT p_RetVal_inventure_kolicina DECIMAL(18,3),
    INOUT p_RetVal_inventure_uk_nabava_vpc DECIMAL(18,2), INOUT p_RetVal_racuni_kolicina DECIMAL(18,3),
    IN p_ar_id_pk INT, IN p_dateStart DATETIME, IN p_dateEnd DATETIME)
BEGIN
  SET p_dateStart = IFNULL(p_dateStart, '1900-01-01');
  SET p_dateEnd = IFNULL(p_dateEnd, '2100-01-01');
  SET p_RetVal_pocstanje_kolicina = (SELECT IFNULL(SUM(ps_kolicina), 0) FROM POCETNO_STANJE WHERE ps_ar_id_fk = p_ar_id_pk);
  SET p_RetVal_pocstanje_jedinicna_nabava_vpc = IFNULL((SELECT ps_vpc_nabavna FROM POCETNO_STANJE
      WHERE ps_ar_id_fk = p_ar_id_pk ORDER BY ps_id_pk LIMIT 1), 0);
  SELECT IFNULL(SUM(st.ps_ar_kolicina), 0), IFNULL(SUM(st.ps_tot_osnovica), 0)
    INTO p_RetVal_primke_kolicina, p_RetVal_primke_uk_nabava_vpc
  FROM PRIMKA_STAVKE st JOIN PRIMKA_ZAGLAVLJE p ON p.pr_id_pk = st.ps_pr_id_fk
  WHERE st.ps_ar_id_fk = p_ar_id_pk AND p.pr_proknjizeno = 1
    AND p.pr_datum_knjizenja BETWEEN p_dateStart AND p_dateEnd;
  SELECT IFNULL(SUM(st.is_kolicina), 0), IFNULL(SUM(st.is_tot_pros_nab_vpc), 0)
    INTO p_RetVal_izdatnice_kolicina, p_RetVal_izdatnice_uk_nabava_vpc
  FROM IZDATNICA_STAVKE st JOIN IZDATNICA_ZAGLAVLJE z ON z.iz_id_pk = st.is_iz_id_fk
  WHERE st.is_ar_id_fk = p_ar_id_pk AND z.iz_proknjizeno = 1 AND z.iz_datum BETWEEN p_dateStart AND p_dateEnd;
  SELECT IFNULL(SUM(st.is_kol_razlika), 0), IFNULL(SUM(st.is_tot_pros_nab_vpc), 0)
    INTO p_RetVal_inventure_kolicina, p_RetVal_inventure_uk_nabava_vpc
  FROM INVENTURA_STAVKE st JOIN INVENTURA_ZAGLAVLJE z ON z.iz_id_pk = st.is_iz_id_fk
  WHERE st.is_ar_id_fk = p_ar_id_pk AND z.iz_proknjizeno = 1 AND z.iz_datetime BETWEEN p_dateStart AND p_dateEnd;
  SET p_RetVal_racuni_kolicina = (SELECT IFNULL(SUM(rs.rs_kolicina), 0)
    FROM RACUN_STAVKE rs JOIN RACUN_ZAGLAVLJE rz ON rz.rz_id_pk = rs.rs_racun_id_fk
    WHERE rs.rs_artikal_id_fk = p_ar_id_pk AND rz.rz_vrijeme BETWEEN p_dateStart AND p_dateEnd);
  CALL Skladiste_sub_ARTIKAL(p_ar_id_pk);
  SELECT st.ps_id_pk, st.ps_pr_id_fk, st.ps_ar_id_fk, st.ps_ar_kolicina, st.ps_ar_cijena_vpc_osn, st.ps_ar_rabat,
         st.ps_ar_cijena_vpc, st.ps_ar_pdv_id_fk, st.ps_ar_cijena_mpc, st.ps_tot_osnovica, st.ps_tot_pdv, st.ps_tot_ukupno,
         p.pr_sys_broj, p.pr_broj, p.pr_datum_knjizenja
  FROM PRIMKA_STAVKE st JOIN PRIMKA_ZAGLAVLJE p ON p.pr_id_pk = st.ps_pr_id_fk
  WHERE st.ps_ar_id_fk = p_ar_id_pk AND p.pr_proknjizeno = 1
    AND p.pr_datum_knjizenja BETWEEN p_dateStart AND p_dateEnd
  ORDER BY p.pr_datum_knjizenja, p.pr_id_pk, st.ps_id_pk;
END
GO
-- Skladiste_Get_KARTICA_ARTIKLA: sva kretanja jednog artikla do @dateEnd, skupovi redom (cls_sklad_REPORT_Kartica_Artikla):
-- artikal, pocetno stanje, stavke racuna, primki, izdatnica, inventura i ZPC-ova (proknjizeni dokumenti, po datumu).
-- Kartica iz njih racuna stanje, salda i prosjecnu nabavnu cijenu; tako se racuna i prijenos stanja u novu godinu.
CREATE OR REPLACE PROCEDURE Skladiste_Get_KARTICA_ARTIKLA(IN p_ar_id_pk INT, IN p_dateStart DATETIME, IN p_dateEnd DATETIME)
BEGIN
  SET p_dateStart = IFNULL(p_dateStart, '1900-01-01');
  SET p_dateEnd = IFNULL(p_dateEnd, '2100-01-01');
  CALL Skladiste_sub_ARTIKAL(p_ar_id_pk);
  SELECT ps.ps_id_pk, ps.ps_ar_id_fk, ps.ps_pdv_id_fk, ps.ps_pov_naknada, ps.ps_vpc_nabavna, ps.ps_nabava_ukupno_pdv,
         ps.ps_nabava_ukupno_vpc, ps.ps_vpc, ps.ps_mpc, ps.ps_kolicina, ps.ps_zaduzenje_vpc, ps.ps_zaduzenje_pdv,
         ps.ps_zaduzenje_mpc, ps.ps_uk_pov_naknada
  FROM POCETNO_STANJE ps
  WHERE ps.ps_ar_id_fk = p_ar_id_pk
  ORDER BY ps.ps_id_pk;
  SELECT rz.rz_id_pk, rz.rz_broj_full, rz.rz_vrijeme, rz.rz_dan, rs.rs_id_pk, rs.rs_kolicina, rs.rs_cijena,
         rs.rs_cijena_bez_popusta, rs.rs_iznos, rs.rs_iznos_bez_popusta, rs.rs_pdv, rs.rs_tot_pov_naknada
  FROM RACUN_STAVKE rs JOIN RACUN_ZAGLAVLJE rz ON rz.rz_id_pk = rs.rs_racun_id_fk
  WHERE rs.rs_artikal_id_fk = p_ar_id_pk AND rz.rz_vrijeme BETWEEN p_dateStart AND p_dateEnd
  ORDER BY rz.rz_vrijeme, rz.rz_id_pk, rs.rs_id_pk;
  SELECT p.pr_id_pk, p.pr_sys_broj, p.pr_broj, p.pr_datum_knjizenja, st.ps_id_pk, st.ps_ar_kolicina, st.ps_ar_cijena_vpc,
         st.ps_ar_cijena_mpc, st.ps_tot_osnovica, st.ps_tot_pdv, st.ps_tot_ukupno, st.ps_calc_vpc, st.ps_calc_mpc,
         st.ps_zaduzenje_vpc, st.ps_zaduzenje_pdv, st.ps_zaduzenje_mpc, st.ps_pov_naknada, st.ps_tot_pov_naknada
  FROM PRIMKA_STAVKE st JOIN PRIMKA_ZAGLAVLJE p ON p.pr_id_pk = st.ps_pr_id_fk
  WHERE st.ps_ar_id_fk = p_ar_id_pk AND p.pr_proknjizeno = 1
    AND p.pr_datum_knjizenja BETWEEN p_dateStart AND p_dateEnd
  ORDER BY p.pr_datum_knjizenja, p.pr_id_pk, st.ps_id_pk;
  SELECT z.iz_id_pk, z.iz_broj, z.iz_datum, st.is_id_pk, st.is_kolicina, st.is_pros_nab_vpc, st.is_vpc, st.is_mpc,
         st.is_tot_pros_nab_vpc, st.is_tot_osnovica, st.is_tot_pdv, st.is_tot_ukupno, st.is_pov_naknada,
         st.is_tot_pov_naknada
  FROM IZDATNICA_STAVKE st JOIN IZDATNICA_ZAGLAVLJE z ON z.iz_id_pk = st.is_iz_id_fk
  WHERE st.is_ar_id_fk = p_ar_id_pk AND z.iz_proknjizeno = 1 AND z.iz_datum BETWEEN p_dateStart AND p_dateEnd
  ORDER BY z.iz_datum, z.iz_id_pk, st.is_id_pk;
  SELECT z.iz_id_pk, z.iz_broj, z.iz_datetime, st.is_id_pk, st.is_kol_blagajna, st.is_kol_zatecena, st.is_kol_razlika,
         st.is_pros_nab_vpc, st.is_vpc, st.is_mpc, st.is_tot_pros_nab_vpc, st.is_tot_osnovica, st.is_tot_pdv,
         st.is_tot_ukupno, st.is_tot_pov_naknada, st.is_zat_tot_pros_nab_vpc, st.is_zat_osnovica, st.is_zat_pdv,
         st.is_zat_ukupno, st.is_zat_pov_naknada
  FROM INVENTURA_STAVKE st JOIN INVENTURA_ZAGLAVLJE z ON z.iz_id_pk = st.is_iz_id_fk
  WHERE st.is_ar_id_fk = p_ar_id_pk AND z.iz_proknjizeno = 1 AND z.iz_datetime BETWEEN p_dateStart AND p_dateEnd
  ORDER BY z.iz_datetime, z.iz_id_pk, st.is_id_pk;
  SELECT z.pcz_id_pk, z.pcz_broj, z.pcz_nadnevak, st.pcs_id_pk, st.pcs_pcz_id_fk, st.pcs_ar_id_fk,
         st.pcs_ar_old_price_vpc, st.pcs_ar_old_pdv_id, st.pcs_ar_old_price_mpc, st.pcs_ar_new_price_vpc,
         st.pcs_ar_new_pdv_id, st.pcs_ar_new_price_mpc, st.pcs_ar_kolicina_skladiste, st.pcs_ar_zaduzenje_vpc,
         st.pcs_ar_zaduzenje_pdv, st.pcs_ar_zaduzenje_mpc, a.ar_naziv, a.ar_jmj, a.ar_grupa_fk, ga.ga_name, g.gpdv_name,
         g.gpdv_postotak, go.gpdv_name AS gpdv_old_name, go.gpdv_postotak AS gpdv_old_postotak,
         gn.gpdv_name AS gpdv_new_name, gn.gpdv_postotak AS gpdv_new_postotak
  FROM PROMJENA_CIJENE_STAVKE st
    JOIN PROMJENA_CIJENE_ZAGLAVLJE z ON z.pcz_id_pk = st.pcs_pcz_id_fk
    LEFT JOIN ARTIKLI a ON a.ar_id_pk = st.pcs_ar_id_fk
    LEFT JOIN GRUPE_ARTIKALA ga ON ga.ga_id_pk = a.ar_grupa_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = a.ar_pdv_fk
    LEFT JOIN GRUPE_PDV go ON go.gpdv_id_pk = st.pcs_ar_old_pdv_id
    LEFT JOIN GRUPE_PDV gn ON gn.gpdv_id_pk = st.pcs_ar_new_pdv_id
  WHERE st.pcs_ar_id_fk = p_ar_id_pk AND z.pcz_proknjizeno = 1 AND z.pcz_nadnevak BETWEEN p_dateStart AND p_dateEnd
  ORDER BY z.pcz_nadnevak, z.pcz_id_pk, st.pcs_id_pk;
END
GO
-- Skladiste_Get_STANJE_SKLADISTA_KOLICINE: roba (kategorija 1) i kolicine razdoblja po artiklu: primke, izdatnice,
-- prodaja racunima, razlike inventura, pocetno stanje (cls_sklad_REPORT_Stanje_Osnovno racuna ulaz, izlaz i stanje).
CREATE OR REPLACE PROCEDURE Skladiste_Get_STANJE_SKLADISTA_KOLICINE(IN p_dateStart DATETIME, IN p_dateEnd DATETIME)
BEGIN
  SET p_dateStart = IFNULL(p_dateStart, '1900-01-01');
  SET p_dateEnd = IFNULL(p_dateEnd, '2100-01-01');
  SELECT a.ar_id_pk, a.ar_sifra, a.ar_naziv, a.ar_jmj, a.ar_min_kol, a.ar_pdv_fk, a.ar_cijena_vpc, a.ar_cijena_mpc_1,
         a.ar_povratna_naknada, a.ar_grupa_fk, a.ar_is_active, ga.ga_name, g.gpdv_name, g.gpdv_postotak
  FROM ARTIKLI a
    LEFT JOIN GRUPE_ARTIKALA ga ON ga.ga_id_pk = a.ar_grupa_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = a.ar_pdv_fk
  WHERE IFNULL(a.ar_kat_id_fk, 1) = 1
  ORDER BY a.ar_naziv, a.ar_id_pk;
  SELECT st.ps_ar_id_fk, SUM(st.ps_ar_kolicina) AS PrimkeKolicina
  FROM PRIMKA_STAVKE st JOIN PRIMKA_ZAGLAVLJE p ON p.pr_id_pk = st.ps_pr_id_fk
  WHERE p.pr_proknjizeno = 1 AND p.pr_datum_knjizenja BETWEEN p_dateStart AND p_dateEnd
  GROUP BY st.ps_ar_id_fk;
  SELECT st.is_ar_id_fk, SUM(st.is_kolicina) AS IzdatniceKolicina
  FROM IZDATNICA_STAVKE st JOIN IZDATNICA_ZAGLAVLJE z ON z.iz_id_pk = st.is_iz_id_fk
  WHERE z.iz_proknjizeno = 1 AND z.iz_datum BETWEEN p_dateStart AND p_dateEnd
  GROUP BY st.is_ar_id_fk;
  SELECT rs.rs_artikal_id_fk AS ar_id_pk, SUM(rs.rs_kolicina) AS UtrosakKolicina
  FROM RACUN_STAVKE rs JOIN RACUN_ZAGLAVLJE rz ON rz.rz_id_pk = rs.rs_racun_id_fk
  WHERE rz.rz_vrijeme BETWEEN p_dateStart AND p_dateEnd
  GROUP BY rs.rs_artikal_id_fk;
  SELECT st.is_ar_id_fk, SUM(st.is_kol_razlika) AS InventuraKolicina
  FROM INVENTURA_STAVKE st JOIN INVENTURA_ZAGLAVLJE z ON z.iz_id_pk = st.is_iz_id_fk
  WHERE z.iz_proknjizeno = 1 AND z.iz_datetime BETWEEN p_dateStart AND p_dateEnd
  GROUP BY st.is_ar_id_fk;
  SELECT ps_ar_id_fk, SUM(ps_kolicina) AS ps_kolicina
  FROM POCETNO_STANJE
  GROUP BY ps_ar_id_fk;
END
GO
-- Skladiste_Get_KNJIGA_POPISA: knjiga popisa do @dateEnd, skupovi redom (cls_sklad_REPORT_Knjiga_Popisa): zbroj
-- pocetnog stanja, primke, izdatnice, inventure, dnevni promet racuna (bez transakcijskih), racuni placeni
-- transakcijskim racunom (kategorija placanja 3) i ZPC-ovi. TOTAL/PDV su iznosi s popustom, *_BEZ_POPUSTA bez njega.
CREATE OR REPLACE PROCEDURE Skladiste_Get_KNJIGA_POPISA(IN p_dateStart DATETIME, IN p_dateEnd DATETIME)
BEGIN
  SET p_dateStart = IFNULL(p_dateStart, '1900-01-01');
  SET p_dateEnd = IFNULL(p_dateEnd, '2100-01-01');
  SELECT IFNULL(SUM(ps_zaduzenje_mpc), 0) AS ps_zaduzenje_mpc_total, IFNULL(SUM(ps_zaduzenje_pdv), 0) AS ps_zaduzenje_pdv
  FROM POCETNO_STANJE;
  SELECT p.pr_id_pk, p.pr_sys_broj, p.pr_broj, p.pr_datum_knjizenja, p.pr_dobavljac_id_fk, d.do_name,
         p.pr_zaduzenje_vpc, p.pr_zaduzenje_pdv, p.pr_zaduzenje_mpc
  FROM PRIMKA_ZAGLAVLJE p LEFT JOIN DOBAVLJACI d ON d.do_id_pk = p.pr_dobavljac_id_fk
  WHERE p.pr_proknjizeno = 1 AND p.pr_datum_knjizenja BETWEEN p_dateStart AND p_dateEnd
  ORDER BY p.pr_datum_knjizenja, p.pr_id_pk;
  SELECT z.iz_id_pk, z.iz_broj, z.iz_datum, z.iz_vpc, z.iz_pdv, z.iz_mpc
  FROM IZDATNICA_ZAGLAVLJE z
  WHERE z.iz_proknjizeno = 1 AND z.iz_datum BETWEEN p_dateStart AND p_dateEnd
  ORDER BY z.iz_datum, z.iz_id_pk;
  SELECT z.iz_id_pk, z.iz_broj, z.iz_datetime, z.iz_vpc, z.iz_pdv, z.iz_mpc
  FROM INVENTURA_ZAGLAVLJE z
  WHERE z.iz_proknjizeno = 1 AND z.iz_datetime BETWEEN p_dateStart AND p_dateEnd
  ORDER BY z.iz_datetime, z.iz_id_pk;
  SELECT r.rz_dan, SUM(r.TOTAL) AS TOTAL, SUM(r.PDV) AS PDV, SUM(r.TOTAL_BEZ_POPUSTA) AS TOTAL_BEZ_POPUSTA,
         SUM(r.PDV_BEZ_POPUSTA) AS PDV_BEZ_POPUSTA
  FROM (SELECT rz.rz_id_pk, rz.rz_dan, rz.rz_iznos AS TOTAL, rz.rz_pdv AS PDV, rz.rz_iznos_bez_popusta AS TOTAL_BEZ_POPUSTA,
               IFNULL(rz.rz_pdv, 0) + IFNULL((SELECT SUM(ROUND((IFNULL(rs.rs_iznos_bez_popusta, 0) - IFNULL(rs.rs_iznos, 0))
                   * IFNULL(g.gpdv_postotak, 0) / (100 + IFNULL(g.gpdv_postotak, 0)), 2))
                 FROM RACUN_STAVKE rs LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = rs.rs_gpdv_id_fk
                 WHERE rs.rs_racun_id_fk = rz.rz_id_pk), 0) AS PDV_BEZ_POPUSTA
        FROM RACUN_ZAGLAVLJE rz LEFT JOIN NACINI_PLACANJA np ON np.np_id_pk = rz.rz_placanje_id_fk
        WHERE rz.rz_vrijeme BETWEEN p_dateStart AND p_dateEnd AND IFNULL(np.np_category_fk, 0) <> 3) r
  GROUP BY r.rz_dan
  ORDER BY r.rz_dan;
  SELECT rz.rz_id_pk, rz.rz_broj_full, rz.rz_vrijeme, rz.rz_tvrtka_id_fk, tv.tv_ime, rz.rz_iznos AS TOTAL, rz.rz_pdv AS PDV,
         rz.rz_iznos_bez_popusta AS TOTAL_BEZ_POPUSTA,
         IFNULL(rz.rz_pdv, 0) + IFNULL((SELECT SUM(ROUND((IFNULL(rs.rs_iznos_bez_popusta, 0) - IFNULL(rs.rs_iznos, 0))
             * IFNULL(g.gpdv_postotak, 0) / (100 + IFNULL(g.gpdv_postotak, 0)), 2))
           FROM RACUN_STAVKE rs LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = rs.rs_gpdv_id_fk
           WHERE rs.rs_racun_id_fk = rz.rz_id_pk), 0) AS PDV_BEZ_POPUSTA
  FROM RACUN_ZAGLAVLJE rz
    JOIN NACINI_PLACANJA np ON np.np_id_pk = rz.rz_placanje_id_fk
    LEFT JOIN TVRTKE tv ON tv.tv_id_pk = rz.rz_tvrtka_id_fk
  WHERE rz.rz_vrijeme BETWEEN p_dateStart AND p_dateEnd AND np.np_category_fk = 3
  ORDER BY rz.rz_vrijeme, rz.rz_id_pk;
  SELECT z.pcz_id_pk, z.pcz_broj, z.pcz_nadnevak, z.pcz_zaduzenje_vpc, z.pcz_zaduzenje_pdv, z.pcz_zaduzenje_mpc
  FROM PROMJENA_CIJENE_ZAGLAVLJE z
  WHERE z.pcz_proknjizeno = 1 AND z.pcz_nadnevak BETWEEN p_dateStart AND p_dateEnd
  ORDER BY z.pcz_nadnevak, z.pcz_id_pk;
END
GO
-- == end section: warehouse ==
--
-- == section: sales, reviews, reports, management (Djelatnik_*, Pregledi_*, Izvjesca_*, Management_*, xxx_Custom_*) ==
-- Blagajna, pregledi racuna, izvjesca, ponude, dnevnik pokretanja i ispravci racuna.
-- Racun: RACUN_ZAGLAVLJE (z) i RACUN_STAVKE (s). Okidaci ne dopustaju izmjenu vec upisanog sadrzaja racuna ni
-- brisanje racuna; procedure ovdje mijenjaju samo fiskalne podatke, napomenu, dospijece, isporuku i kupca.
-- Placanja racuna: glavno placanje rz_placanje_id_fk (NACINI_PLACANJA) s iznosom racuna i raspodjela na do tri
-- placanja rz_pl_1..3_id_fk s iznosima rz_pl_1..3_iznos (jedno placanje: rz_pl_1 = glavno, iznos = racun).
-- Kategorija nacina placanja (np_category_fk) je SYS_PLACANJA: 1 kartice, 2 gotovina, 3 transakcijski racun.
-- Fiskalizacija: rz_fis_type 1 = fiskalizacija racuna (JIR), 2 = eRacun (rz_fis2_id), NULL = bez fiskalizacije.
-- Razdoblje @day_start..@day_end su dani (rz_dan, ukljucivo, vrijeme se zanemaruje); vremenski upiti (DISTINCT,
-- DETALJNO po vremenu, napojnice po vremenu) usporeduju rz_vrijeme. Id filtera NULL ili -1 ne filtrira.
-- Rekapitulacija poreza: po grupi PDV-a stavke (rs_gpdv_id_fk): TOTAL_BEZ_POPUSTA, TOTAL, PDV, POV_NAK (OSNOVICU
-- dodaje program: TOTAL - PDV - POV_NAK).

-- BLAGAJNA

-- Djelatnik_Init_ALL_WORKING_TABLES: radne tablice blagajne, redom: 0 aktivni artikli, 1 aktivni djelatnici
-- (prijava sifrom dj_sifra ili karticom dj_barcode), 2 aktivni nacini placanja, 3 administratori (prijava
-- sifrom adm_password ili karticom adm_rf_id), 4 touch screen grupe s brojem aktivnih artikala, 5 artikli touch
-- screen grupa, 6 sustavska placanja, 7 dodatni bar kodovi artikala.
CREATE OR REPLACE PROCEDURE Djelatnik_Init_ALL_WORKING_TABLES()
BEGIN
  SELECT a.ar_id_pk, a.ar_sifra, a.ar_kpd_sifra, a.ar_barcode, a.ar_naziv, a.ar_jmj, a.ar_pdv_fk, a.ar_cijena_vpc,
         a.ar_cijena_mpc_1, a.ar_cijena_mpc_2, a.ar_cijena_mpc_3, a.ar_min_kol, a.ar_grupa_fk, a.ar_povratna_naknada,
         a.ar_description, a.ar_color_index, a.ar_size_index, a.ar_is_active, a.ar_kat_id_fk, a.ar_kalo,
         CASE WHEN a.ar_is_active = 1 THEN 'DA' ELSE 'NE' END AS ar_is_active_str,
         ga.ga_name, g.gpdv_id_pk, g.gpdv_name, g.gpdv_postotak, g.gpdv_type, g.gpdv_text_porezne_obveze, k.syak_name
  FROM ARTIKLI a
    LEFT JOIN GRUPE_ARTIKALA ga ON ga.ga_id_pk = a.ar_grupa_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = a.ar_pdv_fk
    LEFT JOIN SYS_ARTIKAL_KATEGORIJA k ON k.syak_id_pk = a.ar_kat_id_fk
  WHERE a.ar_is_active = 1
  ORDER BY a.ar_naziv, a.ar_id_pk;

  SELECT dj_id_pk, dj_name, dj_oznaka, dj_sifra, dj_barcode, dj_oib, dj_adresa, dj_mjesto, dj_tel, dj_mob, dj_note,
         dj_status, dj_active, dj_work_start, dj_work_end
  FROM DJELATNICI
  WHERE dj_active = 1
  ORDER BY dj_name, dj_id_pk;

  SELECT n.np_id_pk, n.np_name, n.np_category_fk, n.np_index, n.np_sort, n.np_kar_provizija, n.np_active,
         s.sypl_name_long, s.sypl_name_short
  FROM NACINI_PLACANJA n
    LEFT JOIN SYS_PLACANJA s ON s.sypl_id_pk = n.np_category_fk
  WHERE n.np_active = 1
  ORDER BY n.np_sort, n.np_id_pk;

  SELECT adm_id_pk, adm_name, adm_password, adm_rf_id FROM SYS_ADMINISTRATOR ORDER BY adm_id_pk;

  SELECT gt.gt_id_pk, gt.gt_name, gt.gt_order_index, gt.gt_color_index, gt.gt_active,
         (SELECT COUNT(*) FROM GRUPE_TOUCH_SCREEN_ARTIKLI x JOIN ARTIKLI a ON a.ar_id_pk = x.ar_id_fk
          WHERE x.gt_id_fk = gt.gt_id_pk AND a.ar_is_active = 1) AS broj_artikala
  FROM GRUPE_TOUCH_SCREEN gt
  ORDER BY gt.gt_order_index, gt.gt_id_pk;

  SELECT gt.gt_id_pk, gt.gt_name, gt.gt_active, a.ar_id_pk, a.ar_sifra, a.ar_naziv, a.ar_jmj, a.ar_cijena_mpc_1,
         a.ar_color_index, a.ar_size_index, x.gt_ar_order
  FROM GRUPE_TOUCH_SCREEN_ARTIKLI x
    JOIN GRUPE_TOUCH_SCREEN gt ON gt.gt_id_pk = x.gt_id_fk
    JOIN ARTIKLI a ON a.ar_id_pk = x.ar_id_fk
  WHERE a.ar_is_active = 1
  ORDER BY gt.gt_order_index, gt.gt_id_pk, x.gt_ar_order, a.ar_sifra;

  SELECT sypl_id_pk, sypl_name_long, sypl_name_short, sypl_sort FROM SYS_PLACANJA ORDER BY sypl_sort, sypl_id_pk;

  SELECT arbk_id_pk, arbk_ar_id_fk, arbk_ar_barcode FROM ARTIKLI_BAR_KODOVI ORDER BY arbk_id_pk;
END
GO
-- Djelatnik_Insert_RACUN_ALL: snima racun sa stavkama (@Stavke_DTable) u jednoj transakciji. Broj racuna je
-- sljedeci broj racuna iste oznake (@rz_sufix = "-<poslovni prostor>-<naplatni uredaj>"); puni broj je broj i
-- oznaka (npr. 15-P1-2). Vraca id, broj i puni broj racuna.
CREATE OR REPLACE PROCEDURE Djelatnik_Insert_RACUN_ALL(INOUT p_RetVal_BillID INT, INOUT p_RetVal_BillNr INT,
    INOUT p_RetVal_BillNrFull VARCHAR(50), IN p_rz_sufix VARCHAR(50), IN p_rz_vrijeme DATETIME, IN p_rz_dan DATETIME,
    IN p_rz_nadnevak_isporuke DATETIME, IN p_rz_kasa_id_fk INT, IN p_rz_djelatnik_id_fk INT, IN p_rz_tvrtka_id_fk INT,
    IN p_rz_narucitelj_id_fk INT, IN p_rz_placanje_id_fk INT, IN p_rz_pl_1_id_fk INT, IN p_rz_pl_2_id_fk INT,
    IN p_rz_pl_3_id_fk INT, IN p_rz_pdv DECIMAL(18,2), IN p_rz_iznos_bez_popusta DECIMAL(18,2), IN p_rz_popust DECIMAL(18,2),
    IN p_rz_iznos DECIMAL(18,2), IN p_rz_pl_1_iznos DECIMAL(18,2), IN p_rz_pl_2_iznos DECIMAL(18,2),
    IN p_rz_pl_3_iznos DECIMAL(18,2), IN p_rz_datum_dospijeca DATETIME, IN p_rz_napomena VARCHAR(300),
    IN p_rz_fis_vrijeme_slanja DATETIME, IN p_rz_fis_vrijeme_obrade DATETIME, IN p_rz_fis_uuid VARCHAR(50),
    IN p_rz_fis_zastitni_kod VARCHAR(50), IN p_rz_fis_jir VARCHAR(50), IN p_rz_fis_paragon_broj VARCHAR(50),
    IN p_rz_fis_ozn_pos_pros VARCHAR(50), IN p_rz_fis_ozn_nap_uredaja VARCHAR(50), IN p_rz_fis_naknadna_dostava BOOLEAN,
    IN p_rz_fis_storno_sign VARCHAR(1), IN p_rz_fis_racun_source_id INT, IN p_rz_fis_np VARCHAR(1),
    IN p_rz_tot_pov_naknada DECIMAL(18,2), IN p_rz_fis_nap_uuid VARCHAR(50), IN p_rz_fis_nap_vrijeme_slanja DATETIME,
    IN p_rz_fis_nap_vrijeme_obrade DATETIME, IN p_rz_fis_nap_iznos DECIMAL(18,2), IN p_rz_fis_nap_pl_id_fk INT,
    IN p_rz_fis_nap_np VARCHAR(1), IN p_rz_fis_nap_fiskalizirano BOOLEAN, IN p_rz_fis_nap_naknadna_dostava BOOLEAN,
    IN p_rz_fis2_id VARCHAR(12), IN p_rz_fis2_posrednik VARCHAR(15), IN p_rz_fis2_br_narudzbenice VARCHAR(30),
    IN p_rz_fis_type INT, IN p_rz_sustav_pdva BOOLEAN)
COMMENT '@Stavke_DTable udt_RACUN_STAVKE'
BEGIN
  DECLARE v_id INT;
  DECLARE v_broj INT;
  DECLARE v_full VARCHAR(50);
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  SET p_rz_sufix = IFNULL(p_rz_sufix, '');
  START TRANSACTION;
  SELECT IFNULL(MAX(rz_broj), 0) + 1 INTO v_broj FROM RACUN_ZAGLAVLJE WHERE rz_sufix = p_rz_sufix FOR UPDATE;
  SET v_full = CONCAT(v_broj, p_rz_sufix);
  INSERT INTO RACUN_ZAGLAVLJE (rz_broj, rz_sufix, rz_broj_full, rz_vrijeme, rz_dan, rz_nadnevak_isporuke,
      rz_datum_dospijeca, rz_kasa_id_fk, rz_djelatnik_id_fk, rz_tvrtka_id_fk, rz_narucitelj_id_fk, rz_placanje_id_fk,
      rz_pl_1_id_fk, rz_pl_2_id_fk, rz_pl_3_id_fk, rz_pl_1_iznos, rz_pl_2_iznos, rz_pl_3_iznos, rz_pdv,
      rz_iznos_bez_popusta, rz_popust, rz_iznos, rz_tot_pov_naknada, rz_napomena, rz_sustav_pdva, rz_fis_type,
      rz_fis_vrijeme_slanja, rz_fis_vrijeme_obrade, rz_fis_uuid, rz_fis_zastitni_kod, rz_fis_jir, rz_fis_paragon_broj,
      rz_fis_ozn_pos_pros, rz_fis_ozn_nap_uredaja, rz_fis_naknadna_dostava, rz_fis_storno_sign, rz_fis_racun_source_id,
      rz_fis_np, rz_fis_nap_uuid, rz_fis_nap_vrijeme_slanja, rz_fis_nap_vrijeme_obrade, rz_fis_nap_iznos,
      rz_fis_nap_pl_id_fk, rz_fis_nap_np, rz_fis_nap_fiskalizirano, rz_fis_nap_naknadna_dostava, rz_fis2_id,
      rz_fis2_posrednik, rz_fis2_br_narudzbenice)
  VALUES (v_broj, p_rz_sufix, v_full, IFNULL(p_rz_vrijeme, NOW()), IFNULL(p_rz_dan, CURDATE()), p_rz_nadnevak_isporuke,
      p_rz_datum_dospijeca, p_rz_kasa_id_fk, p_rz_djelatnik_id_fk, p_rz_tvrtka_id_fk, p_rz_narucitelj_id_fk,
      p_rz_placanje_id_fk, p_rz_pl_1_id_fk, p_rz_pl_2_id_fk, p_rz_pl_3_id_fk, p_rz_pl_1_iznos, p_rz_pl_2_iznos,
      p_rz_pl_3_iznos, IFNULL(p_rz_pdv, 0), IFNULL(p_rz_iznos_bez_popusta, 0), IFNULL(p_rz_popust, 0),
      IFNULL(p_rz_iznos, 0), IFNULL(p_rz_tot_pov_naknada, 0), p_rz_napomena, IFNULL(p_rz_sustav_pdva, 0), p_rz_fis_type,
      p_rz_fis_vrijeme_slanja, p_rz_fis_vrijeme_obrade, p_rz_fis_uuid, p_rz_fis_zastitni_kod, p_rz_fis_jir,
      p_rz_fis_paragon_broj, p_rz_fis_ozn_pos_pros, p_rz_fis_ozn_nap_uredaja, IFNULL(p_rz_fis_naknadna_dostava, 0),
      p_rz_fis_storno_sign, p_rz_fis_racun_source_id, p_rz_fis_np, p_rz_fis_nap_uuid, p_rz_fis_nap_vrijeme_slanja,
      p_rz_fis_nap_vrijeme_obrade, IFNULL(p_rz_fis_nap_iznos, 0), p_rz_fis_nap_pl_id_fk, p_rz_fis_nap_np,
      IFNULL(p_rz_fis_nap_fiskalizirano, 0), IFNULL(p_rz_fis_nap_naknadna_dostava, 0), p_rz_fis2_id, p_rz_fis2_posrednik,
      p_rz_fis2_br_narudzbenice);
  SET v_id = LAST_INSERT_ID();
  INSERT INTO RACUN_STAVKE (rs_racun_id_fk, rs_artikal_id_fk, rs_cijena_bez_popusta, rs_cijena, rs_kolicina,
      rs_iznos_bez_popusta, rs_iznos, rs_pdv, rs_gpdv_id_fk, rs_description, rs_popust, rs_pov_naknada, rs_tot_pov_naknada)
    SELECT v_id, rs_artikal_id_fk, rs_cijena_bez_popusta, rs_cijena, rs_kolicina, rs_iznos_bez_popusta, rs_iznos, rs_pdv,
           rs_gpdv_id_fk, rs_description, IFNULL(rs_popust, 0), IFNULL(rs_pov_naknada, 0), IFNULL(rs_tot_pov_naknada, 0)
    FROM Stavke_DTable;
  COMMIT;
  SET p_RetVal_BillID = v_id;
  SET p_RetVal_BillNr = v_broj;
  SET p_RetVal_BillNrFull = v_full;
END
GO
CREATE OR REPLACE PROCEDURE Djelatnik_Update_RACUN_DATUM_ISPORUKE(IN p_rz_id_pk INT, IN p_rz_nadnevak_isporuke DATETIME)
BEGIN
  UPDATE RACUN_ZAGLAVLJE SET rz_nadnevak_isporuke = p_rz_nadnevak_isporuke WHERE rz_id_pk = p_rz_id_pk;
END
GO
-- Djelatnik_Update_RACUN_FISKAL: odgovor fiskalizacije (UUID poruke, vremena, JIR, paragon, naknadna dostava,
-- storno oznaka i izvorni racun, oznaka nacina placanja).
CREATE OR REPLACE PROCEDURE Djelatnik_Update_RACUN_FISKAL(IN p_rz_id_pk INT, IN p_rz_fis_uuid VARCHAR(50),
    IN p_rz_fis_vrijeme_slanja DATETIME, IN p_rz_fis_vrijeme_obrade DATETIME, IN p_rz_fis_jir VARCHAR(50),
    IN p_rz_fis_paragon_broj VARCHAR(50), IN p_rz_fis_naknadna_dostava BOOLEAN, IN p_rz_fis_storno_sign VARCHAR(1),
    IN p_rz_fis_racun_source_id INT, IN p_rz_fis_np VARCHAR(1))
BEGIN
  UPDATE RACUN_ZAGLAVLJE
  SET rz_fis_uuid = p_rz_fis_uuid, rz_fis_vrijeme_slanja = p_rz_fis_vrijeme_slanja,
      rz_fis_vrijeme_obrade = p_rz_fis_vrijeme_obrade, rz_fis_jir = p_rz_fis_jir, rz_fis_paragon_broj = p_rz_fis_paragon_broj,
      rz_fis_naknadna_dostava = IFNULL(p_rz_fis_naknadna_dostava, 0), rz_fis_storno_sign = p_rz_fis_storno_sign,
      rz_fis_racun_source_id = p_rz_fis_racun_source_id, rz_fis_np = p_rz_fis_np
  WHERE rz_id_pk = p_rz_id_pk;
END
GO
-- Djelatnik_Update_RACUN_FISKAL_2: eRacun poslan posredniku (id eRacuna i posrednik).
CREATE OR REPLACE PROCEDURE Djelatnik_Update_RACUN_FISKAL_2(IN p_rz_id_pk INT, IN p_rz_fis2_id VARCHAR(12),
    IN p_rz_fis2_posrednik VARCHAR(15))
BEGIN
  UPDATE RACUN_ZAGLAVLJE SET rz_fis2_id = p_rz_fis2_id, rz_fis2_posrednik = p_rz_fis2_posrednik WHERE rz_id_pk = p_rz_id_pk;
END
GO
-- Djelatnik_Update_RACUN_FISKAL_NAPOJNICA: napojnica racuna i njena fiskalizacija.
CREATE OR REPLACE PROCEDURE Djelatnik_Update_RACUN_FISKAL_NAPOJNICA(IN p_rz_id_pk INT, IN p_rz_fis_nap_uuid VARCHAR(50),
    IN p_rz_fis_nap_vrijeme_slanja DATETIME, IN p_rz_fis_nap_vrijeme_obrade DATETIME, IN p_rz_fis_nap_iznos DECIMAL(18,2),
    IN p_rz_fis_nap_pl_id_fk INT, IN p_rz_fis_nap_naknadna_dostava BOOLEAN, IN p_rz_fis_nap_fiskalizirano BOOLEAN,
    IN p_rz_fis_nap_np VARCHAR(1))
BEGIN
  UPDATE RACUN_ZAGLAVLJE
  SET rz_fis_nap_uuid = p_rz_fis_nap_uuid, rz_fis_nap_vrijeme_slanja = p_rz_fis_nap_vrijeme_slanja,
      rz_fis_nap_vrijeme_obrade = p_rz_fis_nap_vrijeme_obrade, rz_fis_nap_iznos = IFNULL(p_rz_fis_nap_iznos, 0),
      rz_fis_nap_pl_id_fk = p_rz_fis_nap_pl_id_fk, rz_fis_nap_naknadna_dostava = IFNULL(p_rz_fis_nap_naknadna_dostava, 0),
      rz_fis_nap_fiskalizirano = IFNULL(p_rz_fis_nap_fiskalizirano, 0), rz_fis_nap_np = p_rz_fis_nap_np
  WHERE rz_id_pk = p_rz_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Djelatnik_Update_RACUN_FISKAL_ZKI(IN p_rz_id_pk INT, IN p_rz_fis_zastitni_kod VARCHAR(40))
BEGIN
  UPDATE RACUN_ZAGLAVLJE SET rz_fis_zastitni_kod = p_rz_fis_zastitni_kod WHERE rz_id_pk = p_rz_id_pk;
END
GO

-- PREGLEDI RACUNA

-- Pregledi_Get_RACUNI_NEPOTPISANI_COUNT: racuni bez JIR-a (fiskalizacija racuna), nefiskalizirane napojnice takvih
-- racuna i eRacuni koji nisu poslani posredniku: broj i najstarije vrijeme (NULL kad ih nema).
CREATE OR REPLACE PROCEDURE Pregledi_Get_RACUNI_NEPOTPISANI_COUNT(INOUT p_Nefisk_Racuni_Count INT,
    INOUT p_Nefisk_Top_Vrijeme DATETIME, INOUT p_Nefisk_Napojnice_Count INT, INOUT p_Nefisk_Napojnice_Top_Vrijeme DATETIME,
    INOUT p_Nefisk_ERacun_Count INT, INOUT p_Nefisk_ERacun_Top_Vrijeme DATETIME)
BEGIN
  SELECT COUNT(*), MIN(rz_vrijeme) INTO p_Nefisk_Racuni_Count, p_Nefisk_Top_Vrijeme
  FROM RACUN_ZAGLAVLJE WHERE rz_fis_type = 1 AND IFNULL(rz_fis_jir, '') = '';
  SELECT COUNT(*), MIN(IFNULL(rz_fis_nap_vrijeme_slanja, rz_vrijeme)) INTO p_Nefisk_Napojnice_Count, p_Nefisk_Napojnice_Top_Vrijeme
  FROM RACUN_ZAGLAVLJE
  WHERE rz_fis_type = 1 AND IFNULL(rz_fis_nap_iznos, 0) <> 0 AND IFNULL(rz_fis_nap_fiskalizirano, 0) = 0;
  SELECT COUNT(*), MIN(rz_vrijeme) INTO p_Nefisk_ERacun_Count, p_Nefisk_ERacun_Top_Vrijeme
  FROM RACUN_ZAGLAVLJE WHERE rz_fis_type = 2 AND IFNULL(rz_fis2_id, '') = '';
END
GO
-- Pregledi_Get_RACUNI_ZAGLAVLJE: racuni razdoblja (dani), uz filtre koje pozivatelj salje samo kad ih koristi:
-- kartice (placanje kategorije 1), storno, racuni tvrtkama, nepotpisani, paragon, naknadno potpisani, nacin
-- placanja, tvrtka, djelatnik, nefiskalizirane napojnice, eRacuni na cekanju / svi eRacuni, kategorija glavnog
-- placanja (3 = transakcijski racun).
CREATE OR REPLACE PROCEDURE Pregledi_Get_RACUNI_ZAGLAVLJE(IN p_day_start DATETIME, IN p_day_end DATETIME,
    IN p_use_kartice BOOLEAN, IN p_use_storno BOOLEAN, IN p_use_sve_tvrtke BOOLEAN, IN p_use_nepotpisani BOOLEAN,
    IN p_use_paragon BOOLEAN, IN p_use_naknadno_potpisani BOOLEAN, IN p_pay_type_id INT, IN p_tvrtka_id INT,
    IN p_djelatnik_id INT, IN p_use_nap_nepotpisani BOOLEAN, IN p_use_fisk2_cekanje BOOLEAN, IN p_use_fisk2_all BOOLEAN,
    IN p_pay_type_category_id INT)
BEGIN
  DECLARE v_d1 DATETIME;
  DECLARE v_d2 DATETIME;
  SET v_d1 = DATE(IFNULL(p_day_start, '2000-01-01'));
  SET v_d2 = DATE(IFNULL(p_day_end, '2100-01-01')) + INTERVAL 1 DAY;
  SET p_use_kartice = IFNULL(p_use_kartice, 0);
  SET p_use_storno = IFNULL(p_use_storno, 0);
  SET p_use_sve_tvrtke = IFNULL(p_use_sve_tvrtke, 0);
  SET p_use_nepotpisani = IFNULL(p_use_nepotpisani, 0);
  SET p_use_paragon = IFNULL(p_use_paragon, 0);
  SET p_use_naknadno_potpisani = IFNULL(p_use_naknadno_potpisani, 0);
  SET p_use_nap_nepotpisani = IFNULL(p_use_nap_nepotpisani, 0);
  SET p_use_fisk2_cekanje = IFNULL(p_use_fisk2_cekanje, 0);
  SET p_use_fisk2_all = IFNULL(p_use_fisk2_all, 0);
  SET p_pay_type_id = NULLIF(p_pay_type_id, -1);
  SET p_tvrtka_id = NULLIF(p_tvrtka_id, -1);
  SET p_djelatnik_id = NULLIF(p_djelatnik_id, -1);
  SET p_pay_type_category_id = NULLIF(p_pay_type_category_id, -1);
  SELECT z.*,
         np.np_name, np.np_category_fk, sp.sypl_name_long, sp.sypl_name_short,
         dj.dj_name, dj.dj_oib, dj.dj_oznaka, dj.dj_status, ks.ks_name, ks.ks_description,
         tv.tv_sifra, tv.tv_ime, tv.tv_adresa, tv.tv_adresa_broj, tv.tv_mjesto, tv.tv_mjesto_postanski_broj, tv.tv_state,
         tv.tv_oib, tv.tv_porezni_broj, tv.tv_maticni_broj, tv.tv_email, tv.tv_kontakt_osoba,
         na.na_ime, na.na_kucna_adresa, na.na_mjesto, na.na_biljeska, na.na_oib,
         np1.np_name AS NP_NAZIV_1, np2.np_name AS NP_NAZIV_2, np3.np_name AS NP_NAZIV_3,
         npn.np_name AS NP_NAZIV_NAPOJNICA, npn.np_category_fk AS NP_KATEGORIJA_NAPOJNICA,
         src.rz_broj_full AS rz_fis_racun_source_broj_full,
         CASE WHEN z.rz_fis_naknadna_dostava = 1 THEN 'DA' ELSE '' END AS rz_fis_naknadna_dostava_str,
         CASE WHEN IFNULL(z.rz_fis_nap_iznos, 0) = 0 THEN '' WHEN z.rz_fis_nap_fiskalizirano = 1 THEN 'DA' ELSE 'NE' END
           AS rz_fis_nap_fiskalizirano_str,
         CASE WHEN IFNULL(z.rz_fis2_id, '') <> '' THEN 'POSLANO' WHEN z.rz_fis_type = 2 THEN 'NA ÈEKANJU'
              WHEN z.rz_tvrtka_id_fk IS NOT NULL THEN 'IZUZETO' END AS rz_fis2_status_bpos
  FROM RACUN_ZAGLAVLJE z
    LEFT JOIN NACINI_PLACANJA np ON np.np_id_pk = z.rz_placanje_id_fk
    LEFT JOIN SYS_PLACANJA sp ON sp.sypl_id_pk = np.np_category_fk
    LEFT JOIN NACINI_PLACANJA np1 ON np1.np_id_pk = z.rz_pl_1_id_fk
    LEFT JOIN NACINI_PLACANJA np2 ON np2.np_id_pk = z.rz_pl_2_id_fk
    LEFT JOIN NACINI_PLACANJA np3 ON np3.np_id_pk = z.rz_pl_3_id_fk
    LEFT JOIN NACINI_PLACANJA npn ON npn.np_id_pk = z.rz_fis_nap_pl_id_fk
    LEFT JOIN DJELATNICI dj ON dj.dj_id_pk = z.rz_djelatnik_id_fk
    LEFT JOIN KASE ks ON ks.ks_id_pk = z.rz_kasa_id_fk
    LEFT JOIN TVRTKE tv ON tv.tv_id_pk = z.rz_tvrtka_id_fk
    LEFT JOIN NARUCITELJI na ON na.na_id_pk = z.rz_narucitelj_id_fk
    LEFT JOIN RACUN_ZAGLAVLJE src ON src.rz_id_pk = z.rz_fis_racun_source_id
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
    AND (p_use_kartice = 0 OR 1 IN (np.np_category_fk, np1.np_category_fk, np2.np_category_fk, np3.np_category_fk))
    AND (p_use_storno = 0 OR IFNULL(z.rz_fis_storno_sign, '') <> '')
    AND (p_use_sve_tvrtke = 0 OR z.rz_tvrtka_id_fk IS NOT NULL)
    AND (p_use_nepotpisani = 0 OR (z.rz_fis_type = 1 AND IFNULL(z.rz_fis_jir, '') = ''))
    AND (p_use_paragon = 0 OR IFNULL(z.rz_fis_paragon_broj, '') <> '')
    AND (p_use_naknadno_potpisani = 0 OR (z.rz_fis_naknadna_dostava = 1 AND IFNULL(z.rz_fis_jir, '') <> ''))
    AND (p_pay_type_id IS NULL OR p_pay_type_id IN (z.rz_placanje_id_fk, z.rz_pl_1_id_fk, z.rz_pl_2_id_fk, z.rz_pl_3_id_fk))
    AND (p_tvrtka_id IS NULL OR z.rz_tvrtka_id_fk = p_tvrtka_id)
    AND (p_djelatnik_id IS NULL OR z.rz_djelatnik_id_fk = p_djelatnik_id)
    AND (p_use_nap_nepotpisani = 0 OR (z.rz_fis_type = 1 AND IFNULL(z.rz_fis_nap_iznos, 0) <> 0
                                       AND IFNULL(z.rz_fis_nap_fiskalizirano, 0) = 0))
    AND (p_use_fisk2_cekanje = 0 OR (z.rz_fis_type = 2 AND IFNULL(z.rz_fis2_id, '') = ''))
    AND (p_use_fisk2_all = 0 OR z.rz_fis_type = 2)
    AND (p_pay_type_category_id IS NULL OR np.np_category_fk = p_pay_type_category_id)
  ORDER BY z.rz_vrijeme, z.rz_id_pk;
END
GO
-- Pregledi_Get_RACUNI_ZAGLAVLJE_DETALJNO: racuni, njihove stavke i rekapitulacija poreza; pozivatelj salje jedan
-- par: dani (@day_*), vrijeme (@vrijeme_*) ili brojevi racuna (@broj_*).
CREATE OR REPLACE PROCEDURE Pregledi_Get_RACUNI_ZAGLAVLJE_DETALJNO(IN p_day_start DATETIME, IN p_day_end DATETIME,
    IN p_vrijeme_start DATETIME, IN p_vrijeme_end DATETIME, IN p_broj_start INT, IN p_broj_end INT)
BEGIN
  DECLARE v_d1 DATETIME;
  DECLARE v_d2 DATETIME;
  DECLARE v_nacin INT DEFAULT 1;
  IF p_broj_start IS NOT NULL OR p_broj_end IS NOT NULL THEN
    SET v_nacin = 3;
    SET p_broj_start = IFNULL(p_broj_start, 0);
    SET p_broj_end = IFNULL(p_broj_end, 2147483647);
  ELSEIF p_vrijeme_start IS NOT NULL OR p_vrijeme_end IS NOT NULL THEN
    SET v_nacin = 2;
    SET p_vrijeme_start = IFNULL(p_vrijeme_start, '2000-01-01');
    SET p_vrijeme_end = IFNULL(p_vrijeme_end, '2100-01-01');
  END IF;
  SET v_d1 = DATE(IFNULL(p_day_start, '2000-01-01'));
  SET v_d2 = DATE(IFNULL(p_day_end, '2100-01-01')) + INTERVAL 1 DAY;
  SELECT z.*,
         np.np_name, np.np_category_fk, sp.sypl_name_long, sp.sypl_name_short,
         dj.dj_name, dj.dj_oib, dj.dj_oznaka, dj.dj_status, ks.ks_name, ks.ks_description,
         tv.tv_sifra, tv.tv_ime, tv.tv_adresa, tv.tv_adresa_broj, tv.tv_mjesto, tv.tv_mjesto_postanski_broj, tv.tv_state,
         tv.tv_oib, tv.tv_porezni_broj, tv.tv_maticni_broj, tv.tv_email, tv.tv_kontakt_osoba,
         na.na_ime, na.na_kucna_adresa, na.na_mjesto, na.na_biljeska, na.na_oib,
         np1.np_name AS NP_NAZIV_1, np2.np_name AS NP_NAZIV_2, np3.np_name AS NP_NAZIV_3,
         npn.np_name AS NP_NAZIV_NAPOJNICA, npn.np_category_fk AS NP_KATEGORIJA_NAPOJNICA,
         src.rz_broj_full AS rz_fis_racun_source_broj_full,
         CASE WHEN z.rz_fis_naknadna_dostava = 1 THEN 'DA' ELSE '' END AS rz_fis_naknadna_dostava_str,
         CASE WHEN IFNULL(z.rz_fis_nap_iznos, 0) = 0 THEN '' WHEN z.rz_fis_nap_fiskalizirano = 1 THEN 'DA' ELSE 'NE' END
           AS rz_fis_nap_fiskalizirano_str,
         CASE WHEN IFNULL(z.rz_fis2_id, '') <> '' THEN 'POSLANO' WHEN z.rz_fis_type = 2 THEN 'NA ÈEKANJU'
              WHEN z.rz_tvrtka_id_fk IS NOT NULL THEN 'IZUZETO' END AS rz_fis2_status_bpos
  FROM RACUN_ZAGLAVLJE z
    LEFT JOIN NACINI_PLACANJA np ON np.np_id_pk = z.rz_placanje_id_fk
    LEFT JOIN SYS_PLACANJA sp ON sp.sypl_id_pk = np.np_category_fk
    LEFT JOIN NACINI_PLACANJA np1 ON np1.np_id_pk = z.rz_pl_1_id_fk
    LEFT JOIN NACINI_PLACANJA np2 ON np2.np_id_pk = z.rz_pl_2_id_fk
    LEFT JOIN NACINI_PLACANJA np3 ON np3.np_id_pk = z.rz_pl_3_id_fk
    LEFT JOIN NACINI_PLACANJA npn ON npn.np_id_pk = z.rz_fis_nap_pl_id_fk
    LEFT JOIN DJELATNICI dj ON dj.dj_id_pk = z.rz_djelatnik_id_fk
    LEFT JOIN KASE ks ON ks.ks_id_pk = z.rz_kasa_id_fk
    LEFT JOIN TVRTKE tv ON tv.tv_id_pk = z.rz_tvrtka_id_fk
    LEFT JOIN NARUCITELJI na ON na.na_id_pk = z.rz_narucitelj_id_fk
    LEFT JOIN RACUN_ZAGLAVLJE src ON src.rz_id_pk = z.rz_fis_racun_source_id
  WHERE (v_nacin = 1 AND z.rz_dan >= v_d1 AND z.rz_dan < v_d2)
     OR (v_nacin = 2 AND z.rz_vrijeme BETWEEN p_vrijeme_start AND p_vrijeme_end)
     OR (v_nacin = 3 AND z.rz_broj BETWEEN p_broj_start AND p_broj_end)
  ORDER BY z.rz_vrijeme, z.rz_id_pk;

  SELECT z.rz_id_pk, z.rz_broj, z.rz_broj_full, z.rz_vrijeme,
         s.rs_id_pk, s.rs_racun_id_fk, s.rs_artikal_id_fk, a.ar_id_pk, IFNULL(a.ar_sifra, a.ar_barcode) AS ar_sifra_barcode,
         a.ar_sifra, a.ar_kpd_sifra, a.ar_barcode, a.ar_naziv, a.ar_description, s.rs_description, a.ar_jmj,
         s.rs_kolicina, s.rs_gpdv_id_fk, g.gpdv_postotak, g.gpdv_name, g.gpdv_type, g.gpdv_text_porezne_obveze,
         s.rs_cijena_bez_popusta, s.rs_popust, s.rs_cijena, s.rs_pov_naknada, s.rs_tot_pov_naknada,
         s.rs_iznos_bez_popusta, s.rs_pdv, s.rs_iznos, s.rs_gpnp_id_fk, s.rs_pnp
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN ARTIKLI a ON a.ar_id_pk = s.rs_artikal_id_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
  WHERE (v_nacin = 1 AND z.rz_dan >= v_d1 AND z.rz_dan < v_d2)
     OR (v_nacin = 2 AND z.rz_vrijeme BETWEEN p_vrijeme_start AND p_vrijeme_end)
     OR (v_nacin = 3 AND z.rz_broj BETWEEN p_broj_start AND p_broj_end)
  ORDER BY z.rz_vrijeme, z.rz_id_pk, s.rs_id_pk;

  SELECT s.rs_gpdv_id_fk, s.rs_gpdv_id_fk AS gpdv_id_fk, MAX(g.gpdv_name) AS gpdv_name,
         MAX(g.gpdv_postotak) AS gpdv_postotak, MAX(g.gpdv_type) AS gpdv_type,
         SUM(s.rs_iznos_bez_popusta) AS TOTAL_BEZ_POPUSTA, SUM(s.rs_iznos) AS TOTAL, SUM(s.rs_pdv) AS PDV,
         SUM(s.rs_tot_pov_naknada) AS POV_NAK
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
  WHERE (v_nacin = 1 AND z.rz_dan >= v_d1 AND z.rz_dan < v_d2)
     OR (v_nacin = 2 AND z.rz_vrijeme BETWEEN p_vrijeme_start AND p_vrijeme_end)
     OR (v_nacin = 3 AND z.rz_broj BETWEEN p_broj_start AND p_broj_end)
  GROUP BY s.rs_gpdv_id_fk
  ORDER BY gpdv_postotak DESC, s.rs_gpdv_id_fk;
END
GO
-- Pregledi_Get_RACUNI_ZAGLAVLJE_DISTINCT: posebni upit - racuni vremenskog razdoblja koji imaju djelatnika,
-- placanje, tvrtku, osobu, kasu, artikal ili grupu artikala; popust (@Popust_Excluded bez popusta,
-- @Popust_Included s popustom), napojnicu (@Napojnice_Exists / _Not_Exists) i vrstu fiskalizacije (@Fisk_Excluded
-- bez fiskalizacije, @Fisk_1 racun, @Fisk_2 eRacun). Filtar koji nije poslan ne filtrira.
CREATE OR REPLACE PROCEDURE Pregledi_Get_RACUNI_ZAGLAVLJE_DISTINCT(IN p_day_start DATETIME, IN p_day_end DATETIME,
    IN p_djelatnik_id INT, IN p_pay_type_id INT, IN p_tvrtka_id INT, IN p_narucitelj_id INT, IN p_kasa_id INT,
    IN p_artikal_id INT, IN p_grupa_artikala_id INT, IN p_Popust_Excluded BOOLEAN, IN p_Popust_Included BOOLEAN,
    IN p_Napojnice_Exists BOOLEAN, IN p_Napojnice_Not_Exists BOOLEAN, IN p_Fisk_Excluded BOOLEAN, IN p_Fisk_1 BOOLEAN,
    IN p_Fisk_2 BOOLEAN)
BEGIN
  SET p_day_start = IFNULL(p_day_start, '2000-01-01');
  SET p_day_end = IFNULL(p_day_end, '2100-01-01');
  SET p_djelatnik_id = NULLIF(p_djelatnik_id, -1);
  SET p_pay_type_id = NULLIF(p_pay_type_id, -1);
  SET p_tvrtka_id = NULLIF(p_tvrtka_id, -1);
  SET p_narucitelj_id = NULLIF(p_narucitelj_id, -1);
  SET p_kasa_id = NULLIF(p_kasa_id, -1);
  SET p_artikal_id = NULLIF(p_artikal_id, -1);
  SET p_grupa_artikala_id = NULLIF(p_grupa_artikala_id, -1);
  SET p_Popust_Excluded = IFNULL(p_Popust_Excluded, 0);
  SET p_Popust_Included = IFNULL(p_Popust_Included, 0);
  SET p_Napojnice_Exists = IFNULL(p_Napojnice_Exists, 0);
  SET p_Napojnice_Not_Exists = IFNULL(p_Napojnice_Not_Exists, 0);
  SET p_Fisk_Excluded = IFNULL(p_Fisk_Excluded, 0);
  SET p_Fisk_1 = IFNULL(p_Fisk_1, 0);
  SET p_Fisk_2 = IFNULL(p_Fisk_2, 0);
  SELECT z.*,
         np.np_name, np.np_category_fk, sp.sypl_name_long, sp.sypl_name_short,
         dj.dj_name, dj.dj_oib, dj.dj_oznaka, dj.dj_status, ks.ks_name, ks.ks_description,
         tv.tv_sifra, tv.tv_ime, tv.tv_adresa, tv.tv_adresa_broj, tv.tv_mjesto, tv.tv_mjesto_postanski_broj, tv.tv_state,
         tv.tv_oib, tv.tv_porezni_broj, tv.tv_maticni_broj, tv.tv_email, tv.tv_kontakt_osoba,
         na.na_ime, na.na_kucna_adresa, na.na_mjesto, na.na_biljeska, na.na_oib,
         np1.np_name AS NP_NAZIV_1, np2.np_name AS NP_NAZIV_2, np3.np_name AS NP_NAZIV_3,
         npn.np_name AS NP_NAZIV_NAPOJNICA, npn.np_category_fk AS NP_KATEGORIJA_NAPOJNICA,
         src.rz_broj_full AS rz_fis_racun_source_broj_full,
         CASE WHEN z.rz_fis_naknadna_dostava = 1 THEN 'DA' ELSE '' END AS rz_fis_naknadna_dostava_str,
         CASE WHEN IFNULL(z.rz_fis_nap_iznos, 0) = 0 THEN '' WHEN z.rz_fis_nap_fiskalizirano = 1 THEN 'DA' ELSE 'NE' END
           AS rz_fis_nap_fiskalizirano_str,
         CASE WHEN IFNULL(z.rz_fis2_id, '') <> '' THEN 'POSLANO' WHEN z.rz_fis_type = 2 THEN 'NA ÈEKANJU'
              WHEN z.rz_tvrtka_id_fk IS NOT NULL THEN 'IZUZETO' END AS rz_fis2_status_bpos
  FROM RACUN_ZAGLAVLJE z
    LEFT JOIN NACINI_PLACANJA np ON np.np_id_pk = z.rz_placanje_id_fk
    LEFT JOIN SYS_PLACANJA sp ON sp.sypl_id_pk = np.np_category_fk
    LEFT JOIN NACINI_PLACANJA np1 ON np1.np_id_pk = z.rz_pl_1_id_fk
    LEFT JOIN NACINI_PLACANJA np2 ON np2.np_id_pk = z.rz_pl_2_id_fk
    LEFT JOIN NACINI_PLACANJA np3 ON np3.np_id_pk = z.rz_pl_3_id_fk
    LEFT JOIN NACINI_PLACANJA npn ON npn.np_id_pk = z.rz_fis_nap_pl_id_fk
    LEFT JOIN DJELATNICI dj ON dj.dj_id_pk = z.rz_djelatnik_id_fk
    LEFT JOIN KASE ks ON ks.ks_id_pk = z.rz_kasa_id_fk
    LEFT JOIN TVRTKE tv ON tv.tv_id_pk = z.rz_tvrtka_id_fk
    LEFT JOIN NARUCITELJI na ON na.na_id_pk = z.rz_narucitelj_id_fk
    LEFT JOIN RACUN_ZAGLAVLJE src ON src.rz_id_pk = z.rz_fis_racun_source_id
  WHERE z.rz_vrijeme BETWEEN p_day_start AND p_day_end
    AND (p_djelatnik_id IS NULL OR z.rz_djelatnik_id_fk = p_djelatnik_id)
    AND (p_pay_type_id IS NULL OR p_pay_type_id IN (z.rz_placanje_id_fk, z.rz_pl_1_id_fk, z.rz_pl_2_id_fk, z.rz_pl_3_id_fk))
    AND (p_tvrtka_id IS NULL OR z.rz_tvrtka_id_fk = p_tvrtka_id)
    AND (p_narucitelj_id IS NULL OR z.rz_narucitelj_id_fk = p_narucitelj_id)
    AND (p_kasa_id IS NULL OR z.rz_kasa_id_fk = p_kasa_id)
    AND (p_artikal_id IS NULL OR EXISTS (SELECT 1 FROM RACUN_STAVKE x
                                         WHERE x.rs_racun_id_fk = z.rz_id_pk AND x.rs_artikal_id_fk = p_artikal_id))
    AND (p_grupa_artikala_id IS NULL OR EXISTS (SELECT 1 FROM RACUN_STAVKE x JOIN ARTIKLI a ON a.ar_id_pk = x.rs_artikal_id_fk
                                                WHERE x.rs_racun_id_fk = z.rz_id_pk AND a.ar_grupa_fk = p_grupa_artikala_id))
    AND (p_Popust_Excluded = 0 OR (IFNULL(z.rz_popust, 0) = 0 AND NOT EXISTS (SELECT 1 FROM RACUN_STAVKE x
                                   WHERE x.rs_racun_id_fk = z.rz_id_pk AND IFNULL(x.rs_popust, 0) <> 0)))
    AND (p_Popust_Included = 0 OR IFNULL(z.rz_popust, 0) <> 0 OR EXISTS (SELECT 1 FROM RACUN_STAVKE x
                                   WHERE x.rs_racun_id_fk = z.rz_id_pk AND IFNULL(x.rs_popust, 0) <> 0))
    AND (p_Napojnice_Exists = 0 OR IFNULL(z.rz_fis_nap_iznos, 0) <> 0)
    AND (p_Napojnice_Not_Exists = 0 OR IFNULL(z.rz_fis_nap_iznos, 0) = 0)
    AND (p_Fisk_Excluded = 0 OR IFNULL(z.rz_fis_type, -1) NOT IN (1, 2))
    AND (p_Fisk_1 = 0 OR z.rz_fis_type = 1)
    AND (p_Fisk_2 = 0 OR z.rz_fis_type = 2)
  ORDER BY z.rz_vrijeme, z.rz_id_pk;
END
GO
-- Pregledi_Get_RACUN_BY_ID: zaglavlje racuna (bez retka kad ga nema) i njegove stavke.
CREATE OR REPLACE PROCEDURE Pregledi_Get_RACUN_BY_ID(IN p_rz_id_pk INT)
BEGIN
  SELECT z.*,
         np.np_name, np.np_category_fk, sp.sypl_name_long, sp.sypl_name_short,
         dj.dj_name, dj.dj_oib, dj.dj_oznaka, dj.dj_status, ks.ks_name, ks.ks_description,
         tv.tv_sifra, tv.tv_ime, tv.tv_adresa, tv.tv_adresa_broj, tv.tv_mjesto, tv.tv_mjesto_postanski_broj, tv.tv_state,
         tv.tv_oib, tv.tv_porezni_broj, tv.tv_maticni_broj, tv.tv_email, tv.tv_kontakt_osoba,
         na.na_ime, na.na_kucna_adresa, na.na_mjesto, na.na_biljeska, na.na_oib,
         np1.np_name AS NP_NAZIV_1, np2.np_name AS NP_NAZIV_2, np3.np_name AS NP_NAZIV_3,
         npn.np_name AS NP_NAZIV_NAPOJNICA, npn.np_category_fk AS NP_KATEGORIJA_NAPOJNICA,
         src.rz_broj_full AS rz_fis_racun_source_broj_full,
         CASE WHEN z.rz_fis_naknadna_dostava = 1 THEN 'DA' ELSE '' END AS rz_fis_naknadna_dostava_str,
         CASE WHEN IFNULL(z.rz_fis_nap_iznos, 0) = 0 THEN '' WHEN z.rz_fis_nap_fiskalizirano = 1 THEN 'DA' ELSE 'NE' END
           AS rz_fis_nap_fiskalizirano_str,
         CASE WHEN IFNULL(z.rz_fis2_id, '') <> '' THEN 'POSLANO' WHEN z.rz_fis_type = 2 THEN 'NA ÈEKANJU'
              WHEN z.rz_tvrtka_id_fk IS NOT NULL THEN 'IZUZETO' END AS rz_fis2_status_bpos
  FROM RACUN_ZAGLAVLJE z
    LEFT JOIN NACINI_PLACANJA np ON np.np_id_pk = z.rz_placanje_id_fk
    LEFT JOIN SYS_PLACANJA sp ON sp.sypl_id_pk = np.np_category_fk
    LEFT JOIN NACINI_PLACANJA np1 ON np1.np_id_pk = z.rz_pl_1_id_fk
    LEFT JOIN NACINI_PLACANJA np2 ON np2.np_id_pk = z.rz_pl_2_id_fk
    LEFT JOIN NACINI_PLACANJA np3 ON np3.np_id_pk = z.rz_pl_3_id_fk
    LEFT JOIN NACINI_PLACANJA npn ON npn.np_id_pk = z.rz_fis_nap_pl_id_fk
    LEFT JOIN DJELATNICI dj ON dj.dj_id_pk = z.rz_djelatnik_id_fk
    LEFT JOIN KASE ks ON ks.ks_id_pk = z.rz_kasa_id_fk
    LEFT JOIN TVRTKE tv ON tv.tv_id_pk = z.rz_tvrtka_id_fk
    LEFT JOIN NARUCITELJI na ON na.na_id_pk = z.rz_narucitelj_id_fk
    LEFT JOIN RACUN_ZAGLAVLJE src ON src.rz_id_pk = z.rz_fis_racun_source_id
  WHERE z.rz_id_pk = p_rz_id_pk;

  SELECT s.rs_id_pk, s.rs_racun_id_fk, s.rs_artikal_id_fk, IFNULL(a.ar_sifra, a.ar_barcode) AS ar_sifra_barcode,
         a.ar_sifra, a.ar_kpd_sifra, a.ar_barcode, a.ar_naziv, a.ar_description, s.rs_description, a.ar_jmj,
         s.rs_kolicina, s.rs_gpdv_id_fk, g.gpdv_postotak, g.gpdv_name, g.gpdv_type, g.gpdv_text_porezne_obveze,
         s.rs_cijena_bez_popusta, s.rs_popust, s.rs_cijena, s.rs_pov_naknada, s.rs_tot_pov_naknada,
         s.rs_iznos_bez_popusta, s.rs_pdv, s.rs_iznos
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN ARTIKLI a ON a.ar_id_pk = s.rs_artikal_id_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
  WHERE z.rz_id_pk = p_rz_id_pk
  ORDER BY s.rs_id_pk;
END
GO

-- IZVJESCA

-- Izvjesca_Get_FINANCIJSKO: promet razdoblja. Tablice ovise o zastavici (program ih cita po rednom broju):
--   bez zastavice:               0 rekapitulacija poreza, 1 racuni (broj, prvi i zadnji)
--   @use_po_kasama:              0 promet po kasama, 1 rekapitulacija po kasama, 2 kase x nacini placanja (glavno
--                                placanje), 3 kase x placanja (raspodjela placanja, sa sustavskim placanjem),
--                                4 rekapitulacija poreza (s praznim ks_name), 5 racuni
--   @use_po_grupama_artikala:    0 promet po grupama artikala, 1 rekapitulacija po grupama, 2 rekapitulacija, 3 racuni
--   @use_po_djelatnicima:        0 promet po djelatnicima, 1 djelatnici x placanja (glavno), 2 djelatnici x placanja
--                                (raspodjela), 3 rekapitulacija, 4 racuni
--   @use_po_vrstama_placanja:    0 placanja (glavno), 1 placanja (raspodjela), 2 rekapitulacija po placanjima
--                                (stavke razmjerno iznosu placanja), 3 rekapitulacija, 4 racuni
--   @use_po_kategorijama_artikala: 0 promet po kategorijama, 1 rekapitulacija po kategorijama, 2 rekapitulacija,
--                                3 racuni
-- Dnevno izvjesce vraca i polog dana (@RET_DNEVNI_POLOG) te gotovinu u blagajni: polog i placanja gotovinom
-- (kategorija 2).
CREATE OR REPLACE PROCEDURE Izvjesca_Get_FINANCIJSKO(IN p_use_po_djelatnicima BOOLEAN,
    IN p_use_po_kategorijama_artikala BOOLEAN, IN p_use_po_grupama_artikala BOOLEAN, IN p_use_po_kasama BOOLEAN,
    IN p_use_po_vrstama_placanja BOOLEAN, IN p_is_dnevni_izvjestaj BOOLEAN, INOUT p_RET_DNEVNI_POLOG DECIMAL(18,2),
    INOUT p_RET_GOTOVINA_BLAGAJNA DECIMAL(18,2), IN p_day_start DATETIME, IN p_day_end DATETIME)
BEGIN
  DECLARE v_d1 DATETIME;
  DECLARE v_d2 DATETIME;
  DECLARE v_cnt INT;
  DECLARE v_min INT;
  DECLARE v_max INT;
  DECLARE v_gotovina DECIMAL(18,2);
  SET p_day_start = IFNULL(p_day_start, CURDATE());
  SET v_d1 = DATE(p_day_start);
  SET v_d2 = DATE(IFNULL(p_day_end, p_day_start)) + INTERVAL 1 DAY;

  IF IFNULL(p_use_po_kasama, 0) = 1 THEN
    SELECT k.ks_id_pk, k.ks_name, k.ks_description, SUM(z.rz_iznos) AS TOTAL
    FROM RACUN_ZAGLAVLJE z LEFT JOIN KASE k ON k.ks_id_pk = z.rz_kasa_id_fk
    WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
    GROUP BY z.rz_kasa_id_fk, k.ks_id_pk, k.ks_name, k.ks_description
    ORDER BY k.ks_name, z.rz_kasa_id_fk;

    SELECT k.ks_id_pk, k.ks_name, k.ks_description,
         s.rs_gpdv_id_fk, s.rs_gpdv_id_fk AS gpdv_id_fk, MAX(g.gpdv_name) AS gpdv_name,
         MAX(g.gpdv_postotak) AS gpdv_postotak, MAX(g.gpdv_type) AS gpdv_type,
         SUM(s.rs_iznos_bez_popusta) AS TOTAL_BEZ_POPUSTA, SUM(s.rs_iznos) AS TOTAL, SUM(s.rs_pdv) AS PDV,
         SUM(s.rs_tot_pov_naknada) AS POV_NAK
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
    LEFT JOIN KASE k ON k.ks_id_pk = z.rz_kasa_id_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
  GROUP BY z.rz_kasa_id_fk, k.ks_id_pk, k.ks_name, k.ks_description, s.rs_gpdv_id_fk
  ORDER BY z.rz_kasa_id_fk, k.ks_id_pk, k.ks_name, k.ks_description, gpdv_postotak DESC, s.rs_gpdv_id_fk;

    SELECT k.ks_id_pk, k.ks_name, np.np_id_pk, np.np_name, np.np_category_fk, s.sypl_name_long, SUM(z.rz_iznos) AS TOTAL
    FROM RACUN_ZAGLAVLJE z
      LEFT JOIN KASE k ON k.ks_id_pk = z.rz_kasa_id_fk
      LEFT JOIN NACINI_PLACANJA np ON np.np_id_pk = z.rz_placanje_id_fk
      LEFT JOIN SYS_PLACANJA s ON s.sypl_id_pk = np.np_category_fk
    WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
    GROUP BY z.rz_kasa_id_fk, k.ks_id_pk, k.ks_name, z.rz_placanje_id_fk, np.np_id_pk, np.np_name, np.np_category_fk, s.sypl_name_long
    ORDER BY k.ks_name, z.rz_kasa_id_fk, np.np_sort, np.np_id_pk;

    WITH pl AS (
    SELECT z.rz_id_pk, z.rz_kasa_id_fk, z.rz_djelatnik_id_fk, z.rz_iznos, 1 AS prvo,
           IFNULL(z.rz_pl_1_id_fk, z.rz_placanje_id_fk) AS np_id,
           CASE WHEN z.rz_pl_1_id_fk IS NULL THEN z.rz_iznos ELSE IFNULL(z.rz_pl_1_iznos, 0) END AS iznos
    FROM RACUN_ZAGLAVLJE z WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
    UNION ALL
    SELECT z.rz_id_pk, z.rz_kasa_id_fk, z.rz_djelatnik_id_fk, z.rz_iznos, 0, z.rz_pl_2_id_fk, IFNULL(z.rz_pl_2_iznos, 0)
    FROM RACUN_ZAGLAVLJE z WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND z.rz_pl_2_id_fk IS NOT NULL
    UNION ALL
    SELECT z.rz_id_pk, z.rz_kasa_id_fk, z.rz_djelatnik_id_fk, z.rz_iznos, 0, z.rz_pl_3_id_fk, IFNULL(z.rz_pl_3_iznos, 0)
    FROM RACUN_ZAGLAVLJE z WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND z.rz_pl_3_id_fk IS NOT NULL)
    SELECT k.ks_id_pk, k.ks_name, np.np_id_pk, np.np_name, np.np_category_fk, s.sypl_name_long, SUM(pl.iznos) AS TOTAL
    FROM pl
      LEFT JOIN KASE k ON k.ks_id_pk = pl.rz_kasa_id_fk
      LEFT JOIN NACINI_PLACANJA np ON np.np_id_pk = pl.np_id
      LEFT JOIN SYS_PLACANJA s ON s.sypl_id_pk = np.np_category_fk
    GROUP BY pl.rz_kasa_id_fk, k.ks_id_pk, k.ks_name, pl.np_id, np.np_id_pk, np.np_name, np.np_category_fk, s.sypl_name_long
    ORDER BY k.ks_name, pl.rz_kasa_id_fk, MAX(np.np_sort), pl.np_id;

  ELSEIF IFNULL(p_use_po_grupama_artikala, 0) = 1 THEN
    SELECT ga.ga_id_pk, ga.ga_name AS GRUPA_ARTIKALA, SUM(s.rs_iznos) AS TOTAL
    FROM RACUN_STAVKE s
      JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
      LEFT JOIN ARTIKLI a ON a.ar_id_pk = s.rs_artikal_id_fk
      LEFT JOIN GRUPE_ARTIKALA ga ON ga.ga_id_pk = a.ar_grupa_fk
    WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
    GROUP BY ga.ga_id_pk, ga.ga_name
    ORDER BY MAX(ga.ga_order_index), ga.ga_name;

    SELECT ga.ga_id_pk, ga.ga_name, ga.ga_name AS GRUPA_ARTIKALA,
         s.rs_gpdv_id_fk, s.rs_gpdv_id_fk AS gpdv_id_fk, MAX(g.gpdv_name) AS gpdv_name,
         MAX(g.gpdv_postotak) AS gpdv_postotak, MAX(g.gpdv_type) AS gpdv_type,
         SUM(s.rs_iznos_bez_popusta) AS TOTAL_BEZ_POPUSTA, SUM(s.rs_iznos) AS TOTAL, SUM(s.rs_pdv) AS PDV,
         SUM(s.rs_tot_pov_naknada) AS POV_NAK
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
    LEFT JOIN ARTIKLI a ON a.ar_id_pk = s.rs_artikal_id_fk
    LEFT JOIN GRUPE_ARTIKALA ga ON ga.ga_id_pk = a.ar_grupa_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
  GROUP BY ga.ga_id_pk, ga.ga_name, s.rs_gpdv_id_fk
  ORDER BY ga.ga_id_pk, ga.ga_name, gpdv_postotak DESC, s.rs_gpdv_id_fk;

  ELSEIF IFNULL(p_use_po_djelatnicima, 0) = 1 THEN
    SELECT d.dj_id_pk, d.dj_name, SUM(z.rz_iznos) AS TOTAL
    FROM RACUN_ZAGLAVLJE z LEFT JOIN DJELATNICI d ON d.dj_id_pk = z.rz_djelatnik_id_fk
    WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
    GROUP BY z.rz_djelatnik_id_fk, d.dj_id_pk, d.dj_name
    ORDER BY d.dj_name, z.rz_djelatnik_id_fk;

    SELECT d.dj_id_pk, d.dj_name, np.np_id_pk, np.np_name, np.np_category_fk, s.sypl_name_long, SUM(z.rz_iznos) AS TOTAL
    FROM RACUN_ZAGLAVLJE z
      LEFT JOIN DJELATNICI d ON d.dj_id_pk = z.rz_djelatnik_id_fk
      LEFT JOIN NACINI_PLACANJA np ON np.np_id_pk = z.rz_placanje_id_fk
      LEFT JOIN SYS_PLACANJA s ON s.sypl_id_pk = np.np_category_fk
    WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
    GROUP BY z.rz_djelatnik_id_fk, d.dj_id_pk, d.dj_name, z.rz_placanje_id_fk, np.np_id_pk, np.np_name, np.np_category_fk, s.sypl_name_long
    ORDER BY d.dj_name, z.rz_djelatnik_id_fk, np.np_sort, np.np_id_pk;

    WITH pl AS (
    SELECT z.rz_id_pk, z.rz_kasa_id_fk, z.rz_djelatnik_id_fk, z.rz_iznos, 1 AS prvo,
           IFNULL(z.rz_pl_1_id_fk, z.rz_placanje_id_fk) AS np_id,
           CASE WHEN z.rz_pl_1_id_fk IS NULL THEN z.rz_iznos ELSE IFNULL(z.rz_pl_1_iznos, 0) END AS iznos
    FROM RACUN_ZAGLAVLJE z WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
    UNION ALL
    SELECT z.rz_id_pk, z.rz_kasa_id_fk, z.rz_djelatnik_id_fk, z.rz_iznos, 0, z.rz_pl_2_id_fk, IFNULL(z.rz_pl_2_iznos, 0)
    FROM RACUN_ZAGLAVLJE z WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND z.rz_pl_2_id_fk IS NOT NULL
    UNION ALL
    SELECT z.rz_id_pk, z.rz_kasa_id_fk, z.rz_djelatnik_id_fk, z.rz_iznos, 0, z.rz_pl_3_id_fk, IFNULL(z.rz_pl_3_iznos, 0)
    FROM RACUN_ZAGLAVLJE z WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND z.rz_pl_3_id_fk IS NOT NULL)
    SELECT d.dj_id_pk, d.dj_name, np.np_id_pk, np.np_name, np.np_category_fk, s.sypl_name_long, SUM(pl.iznos) AS TOTAL
    FROM pl
      LEFT JOIN DJELATNICI d ON d.dj_id_pk = pl.rz_djelatnik_id_fk
      LEFT JOIN NACINI_PLACANJA np ON np.np_id_pk = pl.np_id
      LEFT JOIN SYS_PLACANJA s ON s.sypl_id_pk = np.np_category_fk
    GROUP BY pl.rz_djelatnik_id_fk, d.dj_id_pk, d.dj_name, pl.np_id, np.np_id_pk, np.np_name, np.np_category_fk, s.sypl_name_long
    ORDER BY d.dj_name, pl.rz_djelatnik_id_fk, MAX(np.np_sort), pl.np_id;

  ELSEIF IFNULL(p_use_po_vrstama_placanja, 0) = 1 THEN
    SELECT np.np_id_pk, np.np_name, np.np_kar_provizija, np.np_category_fk, s.sypl_name_long, MAX(np.np_sort) AS np_sort,
           SUM(z.rz_iznos) AS TOTAL
    FROM RACUN_ZAGLAVLJE z
      LEFT JOIN NACINI_PLACANJA np ON np.np_id_pk = z.rz_placanje_id_fk
      LEFT JOIN SYS_PLACANJA s ON s.sypl_id_pk = np.np_category_fk
    WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
    GROUP BY z.rz_placanje_id_fk, np.np_id_pk, np.np_name, np.np_kar_provizija, np.np_category_fk, s.sypl_name_long
    ORDER BY MAX(np.np_sort), z.rz_placanje_id_fk;

    WITH pl AS (
    SELECT z.rz_id_pk, z.rz_kasa_id_fk, z.rz_djelatnik_id_fk, z.rz_iznos, 1 AS prvo,
           IFNULL(z.rz_pl_1_id_fk, z.rz_placanje_id_fk) AS np_id,
           CASE WHEN z.rz_pl_1_id_fk IS NULL THEN z.rz_iznos ELSE IFNULL(z.rz_pl_1_iznos, 0) END AS iznos
    FROM RACUN_ZAGLAVLJE z WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
    UNION ALL
    SELECT z.rz_id_pk, z.rz_kasa_id_fk, z.rz_djelatnik_id_fk, z.rz_iznos, 0, z.rz_pl_2_id_fk, IFNULL(z.rz_pl_2_iznos, 0)
    FROM RACUN_ZAGLAVLJE z WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND z.rz_pl_2_id_fk IS NOT NULL
    UNION ALL
    SELECT z.rz_id_pk, z.rz_kasa_id_fk, z.rz_djelatnik_id_fk, z.rz_iznos, 0, z.rz_pl_3_id_fk, IFNULL(z.rz_pl_3_iznos, 0)
    FROM RACUN_ZAGLAVLJE z WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND z.rz_pl_3_id_fk IS NOT NULL)
    SELECT np.np_id_pk, np.np_name, np.np_kar_provizija, np.np_category_fk, s.sypl_name_long, SUM(pl.iznos) AS TOTAL
    FROM pl
      LEFT JOIN NACINI_PLACANJA np ON np.np_id_pk = pl.np_id
      LEFT JOIN SYS_PLACANJA s ON s.sypl_id_pk = np.np_category_fk
    GROUP BY pl.np_id, np.np_id_pk, np.np_name, np.np_kar_provizija, np.np_category_fk, s.sypl_name_long
    ORDER BY MAX(np.np_sort), pl.np_id;

    WITH pl AS (
    SELECT z.rz_id_pk, z.rz_kasa_id_fk, z.rz_djelatnik_id_fk, z.rz_iznos, 1 AS prvo,
           IFNULL(z.rz_pl_1_id_fk, z.rz_placanje_id_fk) AS np_id,
           CASE WHEN z.rz_pl_1_id_fk IS NULL THEN z.rz_iznos ELSE IFNULL(z.rz_pl_1_iznos, 0) END AS iznos
    FROM RACUN_ZAGLAVLJE z WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
    UNION ALL
    SELECT z.rz_id_pk, z.rz_kasa_id_fk, z.rz_djelatnik_id_fk, z.rz_iznos, 0, z.rz_pl_2_id_fk, IFNULL(z.rz_pl_2_iznos, 0)
    FROM RACUN_ZAGLAVLJE z WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND z.rz_pl_2_id_fk IS NOT NULL
    UNION ALL
    SELECT z.rz_id_pk, z.rz_kasa_id_fk, z.rz_djelatnik_id_fk, z.rz_iznos, 0, z.rz_pl_3_id_fk, IFNULL(z.rz_pl_3_iznos, 0)
    FROM RACUN_ZAGLAVLJE z WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND z.rz_pl_3_id_fk IS NOT NULL)
    SELECT np.np_id_pk, np.np_name, s.rs_gpdv_id_fk, s.rs_gpdv_id_fk AS gpdv_id_fk, MAX(g.gpdv_name) AS gpdv_name,
           MAX(g.gpdv_postotak) AS gpdv_postotak,
           ROUND(SUM(s.rs_iznos_bez_popusta * pl.udio), 2) AS TOTAL_BEZ_POPUSTA,
           ROUND(SUM(s.rs_iznos * pl.udio), 2) AS TOTAL, ROUND(SUM(s.rs_pdv * pl.udio), 2) AS PDV,
           ROUND(SUM(s.rs_tot_pov_naknada * pl.udio), 2) AS POV_NAK
    FROM (SELECT pl.rz_id_pk, pl.np_id,
                 CASE WHEN IFNULL(pl.rz_iznos, 0) = 0 THEN pl.prvo ELSE pl.iznos / pl.rz_iznos END AS udio
          FROM pl) pl
      JOIN RACUN_STAVKE s ON s.rs_racun_id_fk = pl.rz_id_pk
      LEFT JOIN NACINI_PLACANJA np ON np.np_id_pk = pl.np_id
      LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
    GROUP BY pl.np_id, np.np_id_pk, np.np_name, s.rs_gpdv_id_fk
    ORDER BY MAX(np.np_sort), pl.np_id, gpdv_postotak DESC, s.rs_gpdv_id_fk;

  ELSEIF IFNULL(p_use_po_kategorijama_artikala, 0) = 1 THEN
    SELECT a.ar_kat_id_fk, k.syak_name AS KATEGORIJA_ARTIKALA, SUM(s.rs_iznos) AS TOTAL
    FROM RACUN_STAVKE s
      JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
      LEFT JOIN ARTIKLI a ON a.ar_id_pk = s.rs_artikal_id_fk
      LEFT JOIN SYS_ARTIKAL_KATEGORIJA k ON k.syak_id_pk = a.ar_kat_id_fk
    WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
    GROUP BY a.ar_kat_id_fk, k.syak_name
    ORDER BY a.ar_kat_id_fk;

    SELECT a.ar_kat_id_fk, k.syak_name AS KATEGORIJA_ARTIKALA,
         s.rs_gpdv_id_fk, s.rs_gpdv_id_fk AS gpdv_id_fk, MAX(g.gpdv_name) AS gpdv_name,
         MAX(g.gpdv_postotak) AS gpdv_postotak, MAX(g.gpdv_type) AS gpdv_type,
         SUM(s.rs_iznos_bez_popusta) AS TOTAL_BEZ_POPUSTA, SUM(s.rs_iznos) AS TOTAL, SUM(s.rs_pdv) AS PDV,
         SUM(s.rs_tot_pov_naknada) AS POV_NAK
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
    LEFT JOIN ARTIKLI a ON a.ar_id_pk = s.rs_artikal_id_fk
    LEFT JOIN SYS_ARTIKAL_KATEGORIJA k ON k.syak_id_pk = a.ar_kat_id_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
  GROUP BY a.ar_kat_id_fk, k.syak_name, s.rs_gpdv_id_fk
  ORDER BY a.ar_kat_id_fk, k.syak_name, gpdv_postotak DESC, s.rs_gpdv_id_fk;
  END IF;

  IF IFNULL(p_use_po_kasama, 0) = 1 THEN
    SELECT CAST(NULL AS CHAR(20)) AS ks_name,
         s.rs_gpdv_id_fk, s.rs_gpdv_id_fk AS gpdv_id_fk, MAX(g.gpdv_name) AS gpdv_name,
         MAX(g.gpdv_postotak) AS gpdv_postotak, MAX(g.gpdv_type) AS gpdv_type,
         SUM(s.rs_iznos_bez_popusta) AS TOTAL_BEZ_POPUSTA, SUM(s.rs_iznos) AS TOTAL, SUM(s.rs_pdv) AS PDV,
         SUM(s.rs_tot_pov_naknada) AS POV_NAK
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
  GROUP BY s.rs_gpdv_id_fk
  ORDER BY gpdv_postotak DESC, s.rs_gpdv_id_fk;
  ELSE
    SELECT s.rs_gpdv_id_fk, s.rs_gpdv_id_fk AS gpdv_id_fk, MAX(g.gpdv_name) AS gpdv_name,
         MAX(g.gpdv_postotak) AS gpdv_postotak, MAX(g.gpdv_type) AS gpdv_type,
         SUM(s.rs_iznos_bez_popusta) AS TOTAL_BEZ_POPUSTA, SUM(s.rs_iznos) AS TOTAL, SUM(s.rs_pdv) AS PDV,
         SUM(s.rs_tot_pov_naknada) AS POV_NAK
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
  GROUP BY s.rs_gpdv_id_fk
  ORDER BY gpdv_postotak DESC, s.rs_gpdv_id_fk;
  END IF;

  SELECT COUNT(*), MIN(z.rz_id_pk), MAX(z.rz_id_pk) INTO v_cnt, v_min, v_max FROM RACUN_ZAGLAVLJE z WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2;
  SELECT v_cnt AS BrojRacuna, f.rz_broj AS PocetniRacun, f.rz_broj_full AS PocetniRacunFull,
         l.rz_broj AS ZavrsniRacun, l.rz_broj_full AS ZavrsniRacunFull
  FROM (SELECT 1 AS x) d
    LEFT JOIN RACUN_ZAGLAVLJE f ON f.rz_id_pk = v_min
    LEFT JOIN RACUN_ZAGLAVLJE l ON l.rz_id_pk = v_max;

  IF IFNULL(p_is_dnevni_izvjestaj, 0) = 1 THEN
    SET p_RET_DNEVNI_POLOG = IFNULL((SELECT dp_iznos FROM DNEVNI_POLOG
                                     WHERE dp_vrijeme >= v_d1 AND dp_vrijeme < v_d1 + INTERVAL 1 DAY
                                     ORDER BY dp_id_pk LIMIT 1), 0);
    WITH pl AS (
    SELECT z.rz_id_pk, z.rz_kasa_id_fk, z.rz_djelatnik_id_fk, z.rz_iznos, 1 AS prvo,
           IFNULL(z.rz_pl_1_id_fk, z.rz_placanje_id_fk) AS np_id,
           CASE WHEN z.rz_pl_1_id_fk IS NULL THEN z.rz_iznos ELSE IFNULL(z.rz_pl_1_iznos, 0) END AS iznos
    FROM RACUN_ZAGLAVLJE z WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
    UNION ALL
    SELECT z.rz_id_pk, z.rz_kasa_id_fk, z.rz_djelatnik_id_fk, z.rz_iznos, 0, z.rz_pl_2_id_fk, IFNULL(z.rz_pl_2_iznos, 0)
    FROM RACUN_ZAGLAVLJE z WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND z.rz_pl_2_id_fk IS NOT NULL
    UNION ALL
    SELECT z.rz_id_pk, z.rz_kasa_id_fk, z.rz_djelatnik_id_fk, z.rz_iznos, 0, z.rz_pl_3_id_fk, IFNULL(z.rz_pl_3_iznos, 0)
    FROM RACUN_ZAGLAVLJE z WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND z.rz_pl_3_id_fk IS NOT NULL)
    SELECT IFNULL(SUM(pl.iznos), 0) INTO v_gotovina
    FROM pl JOIN NACINI_PLACANJA np ON np.np_id_pk = pl.np_id
    WHERE np.np_category_fk = 2;
    SET p_RET_GOTOVINA_BLAGAJNA = p_RET_DNEVNI_POLOG + v_gotovina;
  END IF;
END
GO
-- Izvjesca_Get_FINANCIJSKO_BY_DJELATNIK_ID: promet djelatnika u danu po nacinima placanja: 0 glavno placanje
-- racuna, 1 raspodjela placanja (sa sustavskim placanjem); @RET_DNEVNI_POLOG je polog dana.
CREATE OR REPLACE PROCEDURE Izvjesca_Get_FINANCIJSKO_BY_DJELATNIK_ID(INOUT p_RET_DNEVNI_POLOG DECIMAL(18,2),
    IN p_day DATETIME, IN p_rz_djelatnik_id_fk INT)
BEGIN
  DECLARE v_d1 DATETIME;
  DECLARE v_d2 DATETIME;
  SET v_d1 = DATE(IFNULL(p_day, CURDATE()));
  SET v_d2 = v_d1 + INTERVAL 1 DAY;
  SELECT np.np_id_pk, np.np_name, np.np_category_fk, s.sypl_name_long, SUM(z.rz_iznos) AS TOTAL
  FROM RACUN_ZAGLAVLJE z
    LEFT JOIN NACINI_PLACANJA np ON np.np_id_pk = z.rz_placanje_id_fk
    LEFT JOIN SYS_PLACANJA s ON s.sypl_id_pk = np.np_category_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND z.rz_djelatnik_id_fk <=> p_rz_djelatnik_id_fk
  GROUP BY z.rz_placanje_id_fk, np.np_id_pk, np.np_name, np.np_category_fk, s.sypl_name_long
  ORDER BY MAX(np.np_sort), z.rz_placanje_id_fk;

  WITH pl AS (
    SELECT z.rz_id_pk, z.rz_kasa_id_fk, z.rz_djelatnik_id_fk, z.rz_iznos, 1 AS prvo,
           IFNULL(z.rz_pl_1_id_fk, z.rz_placanje_id_fk) AS np_id,
           CASE WHEN z.rz_pl_1_id_fk IS NULL THEN z.rz_iznos ELSE IFNULL(z.rz_pl_1_iznos, 0) END AS iznos
    FROM RACUN_ZAGLAVLJE z WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND z.rz_djelatnik_id_fk <=> p_rz_djelatnik_id_fk
    UNION ALL
    SELECT z.rz_id_pk, z.rz_kasa_id_fk, z.rz_djelatnik_id_fk, z.rz_iznos, 0, z.rz_pl_2_id_fk, IFNULL(z.rz_pl_2_iznos, 0)
    FROM RACUN_ZAGLAVLJE z WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND z.rz_djelatnik_id_fk <=> p_rz_djelatnik_id_fk AND z.rz_pl_2_id_fk IS NOT NULL
    UNION ALL
    SELECT z.rz_id_pk, z.rz_kasa_id_fk, z.rz_djelatnik_id_fk, z.rz_iznos, 0, z.rz_pl_3_id_fk, IFNULL(z.rz_pl_3_iznos, 0)
    FROM RACUN_ZAGLAVLJE z WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND z.rz_djelatnik_id_fk <=> p_rz_djelatnik_id_fk AND z.rz_pl_3_id_fk IS NOT NULL)
  SELECT np.np_id_pk, np.np_name, np.np_category_fk, s.sypl_name_long, SUM(pl.iznos) AS TOTAL
  FROM pl
    LEFT JOIN NACINI_PLACANJA np ON np.np_id_pk = pl.np_id
    LEFT JOIN SYS_PLACANJA s ON s.sypl_id_pk = np.np_category_fk
  GROUP BY pl.np_id, np.np_id_pk, np.np_name, np.np_category_fk, s.sypl_name_long
  ORDER BY MAX(np.np_sort), pl.np_id;

  SET p_RET_DNEVNI_POLOG = IFNULL((SELECT dp_iznos FROM DNEVNI_POLOG WHERE dp_vrijeme >= v_d1 AND dp_vrijeme < v_d2
                                   ORDER BY dp_id_pk LIMIT 1), 0);
END
GO
-- Izvjesca_Get_FINANCIJSKO_NAPOJNICE: napojnice po djelatnicima i nacinima placanja napojnice. Pozivatelj salje
-- jednu od zastavica: @is_period_dnevni / @is_period_nadnevak (razdoblje po danima) ili @is_period_vrijeme
-- (razdoblje po vremenu racuna).
CREATE OR REPLACE PROCEDURE Izvjesca_Get_FINANCIJSKO_NAPOJNICE(IN p_is_period_dnevni BOOLEAN, IN p_is_period_nadnevak BOOLEAN,
    IN p_is_period_vrijeme BOOLEAN, IN p_day_start DATETIME, IN p_day_end DATETIME)
BEGIN
  DECLARE v_d1 DATETIME;
  DECLARE v_d2 DATETIME;
  DECLARE v_vrijeme INT DEFAULT 0;
  IF p_is_period_vrijeme IS NOT NULL AND p_is_period_dnevni IS NULL AND p_is_period_nadnevak IS NULL THEN
    SET v_vrijeme = 1;
  END IF;
  SET p_day_start = IFNULL(p_day_start, CURDATE());
  SET p_day_end = IFNULL(p_day_end, p_day_start);
  SET v_d1 = DATE(p_day_start);
  SET v_d2 = DATE(p_day_end) + INTERVAL 1 DAY;
  SELECT z.rz_djelatnik_id_fk, d.dj_name, np.np_id_pk, np.np_name, np.np_sort, np.np_category_fk,
         s.sypl_id_pk, s.sypl_name_long, s.sypl_name_short, s.sypl_sort, SUM(z.rz_fis_nap_iznos) AS TOTAL
  FROM RACUN_ZAGLAVLJE z
    LEFT JOIN DJELATNICI d ON d.dj_id_pk = z.rz_djelatnik_id_fk
    LEFT JOIN NACINI_PLACANJA np ON np.np_id_pk = z.rz_fis_nap_pl_id_fk
    LEFT JOIN SYS_PLACANJA s ON s.sypl_id_pk = np.np_category_fk
  WHERE IFNULL(z.rz_fis_nap_iznos, 0) <> 0
    AND ((v_vrijeme = 0 AND z.rz_dan >= v_d1 AND z.rz_dan < v_d2) OR (v_vrijeme = 1 AND z.rz_vrijeme BETWEEN p_day_start AND p_day_end))
  GROUP BY z.rz_djelatnik_id_fk, d.dj_name, z.rz_fis_nap_pl_id_fk, np.np_id_pk, np.np_name, np.np_sort, np.np_category_fk,
           s.sypl_id_pk, s.sypl_name_long, s.sypl_name_short, s.sypl_sort
  ORDER BY d.dj_name, z.rz_djelatnik_id_fk, np.np_sort, np.np_id_pk;
END
GO
-- Izvjesca_Get_KNJIGA_IZLAZNIH_RACUNA: knjiga izlaznih racuna: 0 dnevni promet racuna bez tvrtke po danima,
-- 1 racuni tvrtkama, 2 rekapitulacija poreza svih racuna razdoblja.
CREATE OR REPLACE PROCEDURE Izvjesca_Get_KNJIGA_IZLAZNIH_RACUNA(IN p_day_start DATETIME, IN p_day_end DATETIME)
BEGIN
  DECLARE v_d1 DATETIME;
  DECLARE v_d2 DATETIME;
  SET p_day_start = IFNULL(p_day_start, CURDATE());
  SET v_d1 = DATE(p_day_start);
  SET v_d2 = DATE(IFNULL(p_day_end, p_day_start)) + INTERVAL 1 DAY;
  SELECT DATE(z.rz_dan) AS rz_dan, SUM(z.rz_iznos) AS TOTAL, SUM(z.rz_pdv) AS PDV, SUM(z.rz_tot_pov_naknada) AS POV_NAK,
         COUNT(*) AS BR_RACUNA
  FROM RACUN_ZAGLAVLJE z
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND z.rz_tvrtka_id_fk IS NULL
  GROUP BY DATE(z.rz_dan)
  ORDER BY DATE(z.rz_dan);

  SELECT z.rz_id_pk, z.rz_dan, z.rz_vrijeme, z.rz_broj, z.rz_broj_full, z.rz_tvrtka_id_fk, t.tv_ime, t.tv_oib,
         z.rz_iznos, z.rz_pdv, z.rz_tot_pov_naknada
  FROM RACUN_ZAGLAVLJE z LEFT JOIN TVRTKE t ON t.tv_id_pk = z.rz_tvrtka_id_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND z.rz_tvrtka_id_fk IS NOT NULL
  ORDER BY z.rz_dan, z.rz_vrijeme, z.rz_id_pk;

  SELECT s.rs_gpdv_id_fk, s.rs_gpdv_id_fk AS gpdv_id_fk, MAX(g.gpdv_name) AS gpdv_name,
         MAX(g.gpdv_postotak) AS gpdv_postotak, MAX(g.gpdv_type) AS gpdv_type,
         SUM(s.rs_iznos_bez_popusta) AS TOTAL_BEZ_POPUSTA, SUM(s.rs_iznos) AS TOTAL, SUM(s.rs_pdv) AS PDV,
         SUM(s.rs_tot_pov_naknada) AS POV_NAK
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
  GROUP BY s.rs_gpdv_id_fk
  ORDER BY gpdv_postotak DESC, s.rs_gpdv_id_fk;
END
GO
-- Izvjesca_Get_KNJIGA_ULAZNIH_RACUNA: primke (ulazni racuni dobavljaca) po datumu knjizenja.
CREATE OR REPLACE PROCEDURE Izvjesca_Get_KNJIGA_ULAZNIH_RACUNA(IN p_day_start DATETIME, IN p_day_end DATETIME)
BEGIN
  DECLARE v_d1 DATETIME;
  DECLARE v_d2 DATETIME;
  SET p_day_start = IFNULL(p_day_start, CURDATE());
  SET v_d1 = DATE(p_day_start);
  SET v_d2 = DATE(IFNULL(p_day_end, p_day_start)) + INTERVAL 1 DAY;
  SELECT p.pr_id_pk, p.pr_sys_broj, p.pr_broj, p.pr_datum, p.pr_datum_knjizenja, p.pr_datum_dospijeca,
         p.pr_dobavljac_id_fk, d.do_name, d.do_oib, p.pr_osnovica, p.pr_pdv, p.pr_ukupno, p.pr_napomena, p.pr_storno_sign
  FROM PRIMKA_ZAGLAVLJE p LEFT JOIN DOBAVLJACI d ON d.do_id_pk = p.pr_dobavljac_id_fk
  WHERE IFNULL(p.pr_datum_knjizenja, p.pr_datum) >= v_d1 AND IFNULL(p.pr_datum_knjizenja, p.pr_datum) < v_d2
  ORDER BY IFNULL(p.pr_datum_knjizenja, p.pr_datum), p.pr_sys_broj, p.pr_id_pk;
END
GO
-- Izvjesca_Get_POSEBNO_IZVJESCE: prodani artikli (po artiklu i cijeni) racuna koje je izdao djelatnik, s nacinom
-- placanja, tvrtkom, osobom i kasom; filtar NULL ili -1 ne filtrira.
CREATE OR REPLACE PROCEDURE Izvjesca_Get_POSEBNO_IZVJESCE(IN p_day_start DATETIME, IN p_day_end DATETIME,
    IN p_DjelatnikID INT, IN p_NacinPlacanjaID INT, IN p_TvrtkaID INT, IN p_NaruciteljID INT, IN p_KasaID INT)
BEGIN
  DECLARE v_d1 DATETIME;
  DECLARE v_d2 DATETIME;
  SET p_day_start = IFNULL(p_day_start, CURDATE());
  SET v_d1 = DATE(p_day_start);
  SET v_d2 = DATE(IFNULL(p_day_end, p_day_start)) + INTERVAL 1 DAY;
  SET p_DjelatnikID = NULLIF(p_DjelatnikID, -1);
  SET p_NacinPlacanjaID = NULLIF(p_NacinPlacanjaID, -1);
  SET p_TvrtkaID = NULLIF(p_TvrtkaID, -1);
  SET p_NaruciteljID = NULLIF(p_NaruciteljID, -1);
  SET p_KasaID = NULLIF(p_KasaID, -1);
  SELECT s.rs_artikal_id_fk AS ar_id_pk, a.ar_sifra, a.ar_naziv, a.ar_jmj, a.ar_grupa_fk, ga.ga_name, s.rs_cijena,
         SUM(s.rs_kolicina) AS Kolicina, SUM(s.rs_iznos) AS Total, SUM(s.rs_pdv) AS PDV,
         SUM(s.rs_tot_pov_naknada) AS POV_NAK
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN ARTIKLI a ON a.ar_id_pk = s.rs_artikal_id_fk
    LEFT JOIN GRUPE_ARTIKALA ga ON ga.ga_id_pk = a.ar_grupa_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
    AND (p_DjelatnikID IS NULL OR z.rz_djelatnik_id_fk = p_DjelatnikID)
    AND (p_NacinPlacanjaID IS NULL
         OR p_NacinPlacanjaID IN (z.rz_placanje_id_fk, z.rz_pl_1_id_fk, z.rz_pl_2_id_fk, z.rz_pl_3_id_fk))
    AND (p_TvrtkaID IS NULL OR z.rz_tvrtka_id_fk = p_TvrtkaID)
    AND (p_NaruciteljID IS NULL OR z.rz_narucitelj_id_fk = p_NaruciteljID)
    AND (p_KasaID IS NULL OR z.rz_kasa_id_fk = p_KasaID)
  GROUP BY s.rs_artikal_id_fk, a.ar_sifra, a.ar_naziv, a.ar_jmj, a.ar_grupa_fk, ga.ga_name, s.rs_cijena
  ORDER BY a.ar_naziv, s.rs_artikal_id_fk, s.rs_cijena;
END
GO
-- Izvjesca_Get_PRODAJA_ARTIKALA_PO_SATIMA: promet po satu izdavanja racuna (0..23).
CREATE OR REPLACE PROCEDURE Izvjesca_Get_PRODAJA_ARTIKALA_PO_SATIMA(IN p_day_start DATETIME, IN p_day_end DATETIME)
BEGIN
  DECLARE v_d1 DATETIME;
  DECLARE v_d2 DATETIME;
  SET p_day_start = IFNULL(p_day_start, CURDATE());
  SET v_d1 = DATE(p_day_start);
  SET v_d2 = DATE(IFNULL(p_day_end, p_day_start)) + INTERVAL 1 DAY;
  SELECT HOUR(z.rz_vrijeme) AS Hour, SUM(z.rz_iznos) AS Total, COUNT(*) AS BR_RACUNA
  FROM RACUN_ZAGLAVLJE z
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
  GROUP BY HOUR(z.rz_vrijeme)
  ORDER BY HOUR(z.rz_vrijeme);
END
GO
-- Izvjesca_Get_PRODAJA_ARTIKLA_PO_DANIMA: prodaja jednog artikla po danima (0) i ukupno (1, jedan redak).
CREATE OR REPLACE PROCEDURE Izvjesca_Get_PRODAJA_ARTIKLA_PO_DANIMA(IN p_ar_id_pk INT, IN p_day_start DATETIME,
    IN p_day_end DATETIME)
BEGIN
  DECLARE v_d1 DATETIME;
  DECLARE v_d2 DATETIME;
  SET p_day_start = IFNULL(p_day_start, CURDATE());
  SET v_d1 = DATE(p_day_start);
  SET v_d2 = DATE(IFNULL(p_day_end, p_day_start)) + INTERVAL 1 DAY;
  SELECT DATE(z.rz_dan) AS rz_dan, SUM(s.rs_kolicina) AS KOLICINA, SUM(s.rs_iznos) AS TOTAL, SUM(s.rs_pdv) AS PDV,
         SUM(s.rs_tot_pov_naknada) AS POV_NAK
  FROM RACUN_STAVKE s JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND s.rs_artikal_id_fk = p_ar_id_pk
  GROUP BY DATE(z.rz_dan)
  ORDER BY DATE(z.rz_dan);

  SELECT IFNULL(SUM(s.rs_kolicina), 0) AS KOLICINA, IFNULL(SUM(s.rs_iznos), 0) AS TOTAL, IFNULL(SUM(s.rs_pdv), 0) AS PDV,
         IFNULL(SUM(s.rs_tot_pov_naknada), 0) AS POV_NAK
  FROM RACUN_STAVKE s JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND s.rs_artikal_id_fk = p_ar_id_pk;
END
GO
-- Izvjesca_Get_PRODANI_ARTIKLI: prodani artikli razdoblja (po artiklu, cijeni i grupi PDV-a) i rekapitulacija poreza.
CREATE OR REPLACE PROCEDURE Izvjesca_Get_PRODANI_ARTIKLI(IN p_day_start DATETIME, IN p_day_end DATETIME)
BEGIN
  DECLARE v_d1 DATETIME;
  DECLARE v_d2 DATETIME;
  SET p_day_start = IFNULL(p_day_start, CURDATE());
  SET v_d1 = DATE(p_day_start);
  SET v_d2 = DATE(IFNULL(p_day_end, p_day_start)) + INTERVAL 1 DAY;
  SELECT s.rs_artikal_id_fk AS ar_id_pk, a.ar_sifra, a.ar_naziv, a.ar_jmj, a.ar_grupa_fk, ga.ga_name, s.rs_cijena,
         s.rs_gpdv_id_fk, g.gpdv_name, g.gpdv_postotak, SUM(s.rs_kolicina) AS Kolicina, SUM(s.rs_iznos) AS TOTAL,
         SUM(s.rs_pdv) AS PDV, SUM(s.rs_tot_pov_naknada) AS POV_NAK
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN ARTIKLI a ON a.ar_id_pk = s.rs_artikal_id_fk
    LEFT JOIN GRUPE_ARTIKALA ga ON ga.ga_id_pk = a.ar_grupa_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
  GROUP BY s.rs_artikal_id_fk, a.ar_sifra, a.ar_naziv, a.ar_jmj, a.ar_grupa_fk, ga.ga_name, s.rs_cijena, s.rs_gpdv_id_fk,
           g.gpdv_name, g.gpdv_postotak
  ORDER BY a.ar_naziv, s.rs_artikal_id_fk, s.rs_cijena;

  SELECT s.rs_gpdv_id_fk, s.rs_gpdv_id_fk AS gpdv_id_fk, MAX(g.gpdv_name) AS gpdv_name,
         MAX(g.gpdv_postotak) AS gpdv_postotak, MAX(g.gpdv_type) AS gpdv_type,
         SUM(s.rs_iznos_bez_popusta) AS TOTAL_BEZ_POPUSTA, SUM(s.rs_iznos) AS TOTAL, SUM(s.rs_pdv) AS PDV,
         SUM(s.rs_tot_pov_naknada) AS POV_NAK
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
  GROUP BY s.rs_gpdv_id_fk
  ORDER BY gpdv_postotak DESC, s.rs_gpdv_id_fk;
END
GO
-- Izvjesca_Get_PRODANI_ARTIKLI_PO_GRUPAMA: 0 grupe artikala prodanih artikala (ga_id_pk, ga_name), 1 prodani
-- artikli s grupom (ar_grupa_fk NULL = bez grupe), 2 rekapitulacija poreza po grupama, 3 rekapitulacija poreza.
CREATE OR REPLACE PROCEDURE Izvjesca_Get_PRODANI_ARTIKLI_PO_GRUPAMA(IN p_day_start DATETIME, IN p_day_end DATETIME)
BEGIN
  DECLARE v_d1 DATETIME;
  DECLARE v_d2 DATETIME;
  SET p_day_start = IFNULL(p_day_start, CURDATE());
  SET v_d1 = DATE(p_day_start);
  SET v_d2 = DATE(IFNULL(p_day_end, p_day_start)) + INTERVAL 1 DAY;
  SELECT ga.ga_id_pk, ga.ga_name
  FROM GRUPE_ARTIKALA ga
  WHERE EXISTS (SELECT 1 FROM RACUN_STAVKE s
                  JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
                  JOIN ARTIKLI a ON a.ar_id_pk = s.rs_artikal_id_fk
                WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND a.ar_grupa_fk = ga.ga_id_pk)
  ORDER BY ga.ga_order_index, ga.ga_name;

  SELECT a.ar_grupa_fk, ga.ga_name, s.rs_artikal_id_fk AS ar_id_pk, a.ar_sifra, a.ar_naziv, a.ar_jmj, s.rs_cijena,
         s.rs_gpdv_id_fk, g.gpdv_name, g.gpdv_postotak, SUM(s.rs_kolicina) AS Kolicina, SUM(s.rs_iznos) AS TOTAL,
         SUM(s.rs_pdv) AS PDV, SUM(s.rs_tot_pov_naknada) AS POV_NAK
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN ARTIKLI a ON a.ar_id_pk = s.rs_artikal_id_fk
    LEFT JOIN GRUPE_ARTIKALA ga ON ga.ga_id_pk = a.ar_grupa_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
  GROUP BY a.ar_grupa_fk, ga.ga_name, s.rs_artikal_id_fk, a.ar_sifra, a.ar_naziv, a.ar_jmj, s.rs_cijena, s.rs_gpdv_id_fk,
           g.gpdv_name, g.gpdv_postotak
  ORDER BY ga.ga_name, a.ar_naziv, s.rs_artikal_id_fk, s.rs_cijena;

  SELECT a.ar_grupa_fk AS ga_id_pk, ga.ga_name,
         s.rs_gpdv_id_fk, s.rs_gpdv_id_fk AS gpdv_id_fk, MAX(g.gpdv_name) AS gpdv_name,
         MAX(g.gpdv_postotak) AS gpdv_postotak, MAX(g.gpdv_type) AS gpdv_type,
         SUM(s.rs_iznos_bez_popusta) AS TOTAL_BEZ_POPUSTA, SUM(s.rs_iznos) AS TOTAL, SUM(s.rs_pdv) AS PDV,
         SUM(s.rs_tot_pov_naknada) AS POV_NAK
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
    LEFT JOIN ARTIKLI a ON a.ar_id_pk = s.rs_artikal_id_fk
    LEFT JOIN GRUPE_ARTIKALA ga ON ga.ga_id_pk = a.ar_grupa_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
  GROUP BY a.ar_grupa_fk, ga.ga_name, s.rs_gpdv_id_fk
  ORDER BY a.ar_grupa_fk, ga.ga_name, gpdv_postotak DESC, s.rs_gpdv_id_fk;

  SELECT s.rs_gpdv_id_fk, s.rs_gpdv_id_fk AS gpdv_id_fk, MAX(g.gpdv_name) AS gpdv_name,
         MAX(g.gpdv_postotak) AS gpdv_postotak, MAX(g.gpdv_type) AS gpdv_type,
         SUM(s.rs_iznos_bez_popusta) AS TOTAL_BEZ_POPUSTA, SUM(s.rs_iznos) AS TOTAL, SUM(s.rs_pdv) AS PDV,
         SUM(s.rs_tot_pov_naknada) AS POV_NAK
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
  GROUP BY s.rs_gpdv_id_fk
  ORDER BY gpdv_postotak DESC, s.rs_gpdv_id_fk;
END
GO
-- Izvjesca_Get_PRODANI_ARTIKLI_PO_GRUPI: prodani artikli jedne grupe artikala i njihova rekapitulacija poreza.
CREATE OR REPLACE PROCEDURE Izvjesca_Get_PRODANI_ARTIKLI_PO_GRUPI(IN p_ar_grupa_fk INT, IN p_day_start DATETIME,
    IN p_day_end DATETIME)
BEGIN
  DECLARE v_d1 DATETIME;
  DECLARE v_d2 DATETIME;
  SET p_day_start = IFNULL(p_day_start, CURDATE());
  SET v_d1 = DATE(p_day_start);
  SET v_d2 = DATE(IFNULL(p_day_end, p_day_start)) + INTERVAL 1 DAY;
  SELECT s.rs_artikal_id_fk AS ar_id_pk, a.ar_sifra, a.ar_naziv, a.ar_jmj, a.ar_grupa_fk, ga.ga_name, s.rs_cijena,
         s.rs_gpdv_id_fk, g.gpdv_name, g.gpdv_postotak, SUM(s.rs_kolicina) AS Kolicina, SUM(s.rs_iznos) AS TOTAL,
         SUM(s.rs_pdv) AS PDV, SUM(s.rs_tot_pov_naknada) AS POV_NAK,
         SUM(s.rs_tot_pov_naknada) AS PovNaknada
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    JOIN ARTIKLI a ON a.ar_id_pk = s.rs_artikal_id_fk
    LEFT JOIN GRUPE_ARTIKALA ga ON ga.ga_id_pk = a.ar_grupa_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND a.ar_grupa_fk <=> NULLIF(p_ar_grupa_fk, -1)
  GROUP BY s.rs_artikal_id_fk, a.ar_sifra, a.ar_naziv, a.ar_jmj, a.ar_grupa_fk, ga.ga_name, s.rs_cijena, s.rs_gpdv_id_fk,
           g.gpdv_name, g.gpdv_postotak
  ORDER BY a.ar_naziv, s.rs_artikal_id_fk, s.rs_cijena;

  SELECT s.rs_gpdv_id_fk, s.rs_gpdv_id_fk AS gpdv_id_fk, MAX(g.gpdv_name) AS gpdv_name,
         MAX(g.gpdv_postotak) AS gpdv_postotak, MAX(g.gpdv_type) AS gpdv_type,
         SUM(s.rs_iznos_bez_popusta) AS TOTAL_BEZ_POPUSTA, SUM(s.rs_iznos) AS TOTAL, SUM(s.rs_pdv) AS PDV,
         SUM(s.rs_tot_pov_naknada) AS POV_NAK
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
    JOIN ARTIKLI a ON a.ar_id_pk = s.rs_artikal_id_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND a.ar_grupa_fk <=> NULLIF(p_ar_grupa_fk, -1)
  GROUP BY s.rs_gpdv_id_fk
  ORDER BY gpdv_postotak DESC, s.rs_gpdv_id_fk;
END
GO
-- Izvjesca_Get_PRODANI_ARTIKLI_PO_PDV_GRUPAMA: 0 grupe PDV-a prodanih stavki, 1 prodani artikli po grupi PDV-a,
-- 2 rekapitulacija po grupama PDV-a, 3 rekapitulacija poreza.
CREATE OR REPLACE PROCEDURE Izvjesca_Get_PRODANI_ARTIKLI_PO_PDV_GRUPAMA(IN p_day_start DATETIME, IN p_day_end DATETIME)
BEGIN
  DECLARE v_d1 DATETIME;
  DECLARE v_d2 DATETIME;
  SET p_day_start = IFNULL(p_day_start, CURDATE());
  SET v_d1 = DATE(p_day_start);
  SET v_d2 = DATE(IFNULL(p_day_end, p_day_start)) + INTERVAL 1 DAY;
  SELECT s.rs_gpdv_id_fk AS gpdv_id_pk, MAX(g.gpdv_name) AS gpdv_name, MAX(g.gpdv_postotak) AS gpdv_postotak,
         MAX(g.gpdv_type) AS gpdv_type
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2 AND s.rs_gpdv_id_fk IS NOT NULL
  GROUP BY s.rs_gpdv_id_fk
  ORDER BY gpdv_postotak DESC, s.rs_gpdv_id_fk;

  SELECT s.rs_gpdv_id_fk, s.rs_artikal_id_fk AS ar_id_pk, a.ar_sifra, a.ar_naziv, a.ar_jmj, a.ar_grupa_fk, ga.ga_name,
         s.rs_cijena, g.gpdv_name, g.gpdv_postotak, SUM(s.rs_kolicina) AS Kolicina, SUM(s.rs_iznos) AS TOTAL,
         SUM(s.rs_pdv) AS PDV, SUM(s.rs_tot_pov_naknada) AS POV_NAK
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN ARTIKLI a ON a.ar_id_pk = s.rs_artikal_id_fk
    LEFT JOIN GRUPE_ARTIKALA ga ON ga.ga_id_pk = a.ar_grupa_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
  GROUP BY s.rs_gpdv_id_fk, s.rs_artikal_id_fk, a.ar_sifra, a.ar_naziv, a.ar_jmj, a.ar_grupa_fk, ga.ga_name, s.rs_cijena,
           g.gpdv_name, g.gpdv_postotak
  ORDER BY g.gpdv_postotak DESC, s.rs_gpdv_id_fk, a.ar_naziv, s.rs_artikal_id_fk, s.rs_cijena;

  SELECT s.rs_gpdv_id_fk, s.rs_gpdv_id_fk AS gpdv_id_fk, MAX(g.gpdv_name) AS gpdv_name,
         MAX(g.gpdv_postotak) AS gpdv_postotak, MAX(g.gpdv_type) AS gpdv_type,
         SUM(s.rs_iznos_bez_popusta) AS TOTAL_BEZ_POPUSTA, SUM(s.rs_iznos) AS TOTAL, SUM(s.rs_pdv) AS PDV,
         SUM(s.rs_tot_pov_naknada) AS POV_NAK
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
  GROUP BY s.rs_gpdv_id_fk
  ORDER BY gpdv_postotak DESC, s.rs_gpdv_id_fk;

  SELECT s.rs_gpdv_id_fk, s.rs_gpdv_id_fk AS gpdv_id_fk, MAX(g.gpdv_name) AS gpdv_name,
         MAX(g.gpdv_postotak) AS gpdv_postotak, MAX(g.gpdv_type) AS gpdv_type,
         SUM(s.rs_iznos_bez_popusta) AS TOTAL_BEZ_POPUSTA, SUM(s.rs_iznos) AS TOTAL, SUM(s.rs_pdv) AS PDV,
         SUM(s.rs_tot_pov_naknada) AS POV_NAK
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
  GROUP BY s.rs_gpdv_id_fk
  ORDER BY gpdv_postotak DESC, s.rs_gpdv_id_fk;
END
GO
-- Izvjesca_Get_PROMET_PO_MESECIMA: promet poslovne godine (baza je jedna godina) po mjesecima radnog dana racuna.
CREATE OR REPLACE PROCEDURE Izvjesca_Get_PROMET_PO_MESECIMA()
BEGIN
  SELECT MONTH(z.rz_dan) AS MJESEC, SUM(z.rz_iznos) AS TOTAL, SUM(z.rz_pdv) AS PDV, COUNT(*) AS BR_RACUNA
  FROM RACUN_ZAGLAVLJE z
  WHERE z.rz_dan IS NOT NULL
  GROUP BY MONTH(z.rz_dan)
  ORDER BY MONTH(z.rz_dan);
END
GO
-- Izvjesca_Get_REKAPITULACIJA_POREZA: rekapitulacija poreza razdoblja (s iznosom bez popusta za izvjesce o popustima).
CREATE OR REPLACE PROCEDURE Izvjesca_Get_REKAPITULACIJA_POREZA(IN p_day_start DATETIME, IN p_day_end DATETIME)
BEGIN
  DECLARE v_d1 DATETIME;
  DECLARE v_d2 DATETIME;
  SET p_day_start = IFNULL(p_day_start, CURDATE());
  SET v_d1 = DATE(p_day_start);
  SET v_d2 = DATE(IFNULL(p_day_end, p_day_start)) + INTERVAL 1 DAY;
  SELECT s.rs_gpdv_id_fk, s.rs_gpdv_id_fk AS gpdv_id_fk, MAX(g.gpdv_name) AS gpdv_name,
         MAX(g.gpdv_postotak) AS gpdv_postotak, MAX(g.gpdv_type) AS gpdv_type,
         SUM(s.rs_iznos_bez_popusta) AS TOTAL_BEZ_POPUSTA, SUM(s.rs_iznos) AS TOTAL, SUM(s.rs_pdv) AS PDV,
         SUM(s.rs_tot_pov_naknada) AS POV_NAK
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.rs_gpdv_id_fk
  WHERE z.rz_dan >= v_d1 AND z.rz_dan < v_d2
  GROUP BY s.rs_gpdv_id_fk
  ORDER BY gpdv_postotak DESC, s.rs_gpdv_id_fk;
END
GO
-- Izvjesca_Get_TOP_LISTA_ARTIKALA: @topNr najprodavanijih artikala (po kolicini) poslovne godine.
CREATE OR REPLACE PROCEDURE Izvjesca_Get_TOP_LISTA_ARTIKALA(IN p_topNr INT)
BEGIN
  SET p_topNr = IFNULL(p_topNr, 10);
  SELECT s.rs_artikal_id_fk AS ar_id_pk, a.ar_sifra, a.ar_naziv, a.ar_jmj, SUM(s.rs_kolicina) AS Kolicina,
         SUM(s.rs_iznos) AS TOTAL
  FROM RACUN_STAVKE s JOIN ARTIKLI a ON a.ar_id_pk = s.rs_artikal_id_fk
  GROUP BY s.rs_artikal_id_fk, a.ar_sifra, a.ar_naziv, a.ar_jmj
  HAVING SUM(s.rs_kolicina) > 0
  ORDER BY Kolicina DESC, a.ar_naziv
  LIMIT p_topNr;
END
GO

-- MANAGEMENT: PONUDE

CREATE OR REPLACE PROCEDURE Management_Delete_PONUDA_ALL(IN p_pnz_id_pk INT)
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  DELETE FROM PONUDA_STAVKE WHERE pns_ponuda_id_fk = p_pnz_id_pk;
  DELETE FROM PONUDA_ZAGLAVLJE WHERE pnz_id_pk = p_pnz_id_pk;
  COMMIT;
END
GO
-- Management_Get_PONUDA_BROJ_NEXT: sljedeci broj ponude poslovne godine.
CREATE OR REPLACE PROCEDURE Management_Get_PONUDA_BROJ_NEXT(INOUT p_RetVal_Broj INT)
BEGIN
  SET p_RetVal_Broj = (SELECT IFNULL(MAX(pnz_broj), 0) + 1 FROM PONUDA_ZAGLAVLJE);
END
GO
-- Management_Get_PONUDA_BY_ID: zaglavlje ponude s ukupnim iznosima (bez retka kad je nema) i njene stavke.
CREATE OR REPLACE PROCEDURE Management_Get_PONUDA_BY_ID(IN p_pnz_id_pk INT)
BEGIN
  SELECT p.pnz_id_pk, p.pnz_broj, p.pnz_nadnevak, p.pnz_dj_id_fk, d.dj_name, d.dj_oib, d.dj_sifra, d.dj_oznaka,
         p.pnz_tv_id_fk, t.tv_ime, t.tv_adresa, t.tv_adresa_broj, t.tv_mjesto, t.tv_mjesto_postanski_broj, t.tv_state,
         t.tv_oib, p.pnz_na_id_fk, n.na_ime, p.pnz_napomena, p.pnz_status,
         (SELECT IFNULL(SUM(x.pns_tot_pov_nak), 0) FROM PONUDA_STAVKE x WHERE x.pns_ponuda_id_fk = p.pnz_id_pk) AS count_pov_nak,
         (SELECT IFNULL(SUM(x.pns_pdv), 0) FROM PONUDA_STAVKE x WHERE x.pns_ponuda_id_fk = p.pnz_id_pk) AS count_pdv,
         (SELECT IFNULL(SUM(x.pns_iznos), 0) FROM PONUDA_STAVKE x WHERE x.pns_ponuda_id_fk = p.pnz_id_pk) AS count_ukupno
  FROM PONUDA_ZAGLAVLJE p
    LEFT JOIN DJELATNICI d ON d.dj_id_pk = p.pnz_dj_id_fk
    LEFT JOIN TVRTKE t ON t.tv_id_pk = p.pnz_tv_id_fk
    LEFT JOIN NARUCITELJI n ON n.na_id_pk = p.pnz_na_id_fk
  WHERE p.pnz_id_pk = p_pnz_id_pk;

  SELECT s.pns_id_pk, s.pns_ponuda_id_fk, s.pns_artikal_id_fk, s.pns_cijena_bez_popusta, s.pns_cijena, s.pns_kolicina,
         s.pns_iznos_bez_popusta, s.pns_iznos, s.pns_pdv, s.pns_gpdv_id_fk, s.pns_napomena, s.pns_popust, s.pns_pov_nak,
         s.pns_tot_pov_nak, a.ar_sifra, a.ar_kpd_sifra, a.ar_naziv, a.ar_jmj, a.ar_barcode,
         IFNULL(a.ar_sifra, a.ar_barcode) AS ar_sifra_barcode, g.gpdv_name, g.gpdv_postotak, g.gpdv_type,
         g.gpdv_text_porezne_obveze
  FROM PONUDA_STAVKE s
    LEFT JOIN ARTIKLI a ON a.ar_id_pk = s.pns_artikal_id_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.pns_gpdv_id_fk
  WHERE s.pns_ponuda_id_fk = p_pnz_id_pk
  ORDER BY s.pns_id_pk;
END
GO
-- Management_Get_PONUDA_PRODANI_ARTIKLI: ponudeni artikli (po artiklu, cijeni i grupi PDV-a) ponuda razdoblja,
-- uz filtre osobe, tvrtke, djelatnika i statusa koje pozivatelj salje samo kad ih koristi.
CREATE OR REPLACE PROCEDURE Management_Get_PONUDA_PRODANI_ARTIKLI(IN p_day_start DATETIME, IN p_day_end DATETIME,
    IN p_pnz_na_id_fk INT, IN p_pnz_tv_id_fk INT, IN p_pnz_dj_id_fk INT, IN p_pnz_status BOOLEAN)
BEGIN
  SET p_day_start = IFNULL(p_day_start, '2000-01-01');
  SET p_day_end = IFNULL(p_day_end, '2100-01-01');
  SELECT s.pns_artikal_id_fk AS ar_id_pk, a.ar_sifra, a.ar_naziv, a.ar_jmj, g.gpdv_name, g.gpdv_postotak, s.pns_cijena,
         SUM(s.pns_kolicina) AS Kolicina, SUM(s.pns_pdv) AS PDV, SUM(s.pns_tot_pov_nak) AS POV_NAK, SUM(s.pns_iznos) AS Total
  FROM PONUDA_STAVKE s
    JOIN PONUDA_ZAGLAVLJE p ON p.pnz_id_pk = s.pns_ponuda_id_fk
    LEFT JOIN ARTIKLI a ON a.ar_id_pk = s.pns_artikal_id_fk
    LEFT JOIN GRUPE_PDV g ON g.gpdv_id_pk = s.pns_gpdv_id_fk
  WHERE p.pnz_nadnevak BETWEEN p_day_start AND p_day_end
    AND (p_pnz_na_id_fk IS NULL OR p.pnz_na_id_fk = p_pnz_na_id_fk)
    AND (p_pnz_tv_id_fk IS NULL OR p.pnz_tv_id_fk = p_pnz_tv_id_fk)
    AND (p_pnz_dj_id_fk IS NULL OR p.pnz_dj_id_fk = p_pnz_dj_id_fk)
    AND (p_pnz_status IS NULL OR IFNULL(p.pnz_status, 0) = p_pnz_status)
  GROUP BY s.pns_artikal_id_fk, a.ar_sifra, a.ar_naziv, a.ar_jmj, g.gpdv_name, g.gpdv_postotak, s.pns_cijena, s.pns_gpdv_id_fk
  ORDER BY a.ar_naziv, s.pns_artikal_id_fk, s.pns_cijena;
END
GO
-- Management_Get_PONUDA_ZAGLAVLJE: ponude razdoblja s ukupnim iznosima stavki, uz filtre osobe, tvrtke, djelatnika i
-- statusa koje pozivatelj salje samo kad ih koristi.
CREATE OR REPLACE PROCEDURE Management_Get_PONUDA_ZAGLAVLJE(IN p_day_start DATETIME, IN p_day_end DATETIME,
    IN p_pnz_na_id_fk INT, IN p_pnz_tv_id_fk INT, IN p_pnz_dj_id_fk INT, IN p_pnz_status BOOLEAN)
BEGIN
  SET p_day_start = IFNULL(p_day_start, '2000-01-01');
  SET p_day_end = IFNULL(p_day_end, '2100-01-01');
  SELECT p.pnz_id_pk, p.pnz_broj, p.pnz_nadnevak, p.pnz_dj_id_fk, d.dj_name, d.dj_oib, d.dj_sifra, d.dj_oznaka,
         p.pnz_tv_id_fk, t.tv_ime, t.tv_adresa, t.tv_adresa_broj, t.tv_mjesto, t.tv_mjesto_postanski_broj, t.tv_state,
         t.tv_oib, p.pnz_na_id_fk, n.na_ime, p.pnz_napomena, p.pnz_status,
         IFNULL(SUM(s.pns_tot_pov_nak), 0) AS count_pov_nak, IFNULL(SUM(s.pns_pdv), 0) AS count_pdv,
         IFNULL(SUM(s.pns_iznos), 0) AS count_ukupno
  FROM PONUDA_ZAGLAVLJE p
    LEFT JOIN PONUDA_STAVKE s ON s.pns_ponuda_id_fk = p.pnz_id_pk
    LEFT JOIN DJELATNICI d ON d.dj_id_pk = p.pnz_dj_id_fk
    LEFT JOIN TVRTKE t ON t.tv_id_pk = p.pnz_tv_id_fk
    LEFT JOIN NARUCITELJI n ON n.na_id_pk = p.pnz_na_id_fk
  WHERE p.pnz_nadnevak BETWEEN p_day_start AND p_day_end
    AND (p_pnz_na_id_fk IS NULL OR p.pnz_na_id_fk = p_pnz_na_id_fk)
    AND (p_pnz_tv_id_fk IS NULL OR p.pnz_tv_id_fk = p_pnz_tv_id_fk)
    AND (p_pnz_dj_id_fk IS NULL OR p.pnz_dj_id_fk = p_pnz_dj_id_fk)
    AND (p_pnz_status IS NULL OR IFNULL(p.pnz_status, 0) = p_pnz_status)
  GROUP BY p.pnz_id_pk, p.pnz_broj, p.pnz_nadnevak, p.pnz_dj_id_fk, d.dj_name, d.dj_oib, d.dj_sifra, d.dj_oznaka,
           p.pnz_tv_id_fk, t.tv_ime, t.tv_adresa, t.tv_adresa_broj, t.tv_mjesto, t.tv_mjesto_postanski_broj, t.tv_state,
           t.tv_oib, p.pnz_na_id_fk, n.na_ime, p.pnz_napomena, p.pnz_status
  ORDER BY p.pnz_nadnevak, p.pnz_broj, p.pnz_id_pk;
END
GO
-- Management_Insert_PONUDA_ALL: ponuda sa stavkama (@Stavke_DTable); broj koji pozivatelj ne posalje je sljedeci
-- broj. Vraca novi id (@RetVal_ID i prvi stupac).
CREATE OR REPLACE PROCEDURE Management_Insert_PONUDA_ALL(INOUT p_RetVal_ID INT, IN p_pnz_broj INT, IN p_pnz_nadnevak DATETIME,
    IN p_pnz_dj_id_fk INT, IN p_pnz_tv_id_fk INT, IN p_pnz_na_id_fk INT, IN p_pnz_napomena VARCHAR(200),
    IN p_pnz_status BOOLEAN)
COMMENT '@Stavke_DTable udt_PONUDA_STAVKE'
BEGIN
  DECLARE v_id INT;
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  IF p_pnz_broj IS NULL THEN
    SET p_pnz_broj = (SELECT IFNULL(MAX(pnz_broj), 0) + 1 FROM PONUDA_ZAGLAVLJE);
  END IF;
  INSERT INTO PONUDA_ZAGLAVLJE (pnz_broj, pnz_nadnevak, pnz_dj_id_fk, pnz_tv_id_fk, pnz_na_id_fk, pnz_napomena, pnz_status)
  VALUES (p_pnz_broj, IFNULL(p_pnz_nadnevak, NOW()), p_pnz_dj_id_fk, p_pnz_tv_id_fk, p_pnz_na_id_fk, p_pnz_napomena,
          IFNULL(p_pnz_status, 0));
  SET v_id = LAST_INSERT_ID();
  INSERT INTO PONUDA_STAVKE (pns_ponuda_id_fk, pns_artikal_id_fk, pns_cijena_bez_popusta, pns_cijena, pns_kolicina,
      pns_iznos_bez_popusta, pns_iznos, pns_pdv, pns_gpdv_id_fk, pns_napomena, pns_popust, pns_pov_nak, pns_tot_pov_nak)
    SELECT v_id, pns_artikal_id_fk, pns_cijena_bez_popusta, pns_cijena, pns_kolicina, pns_iznos_bez_popusta, pns_iznos,
           pns_pdv, pns_gpdv_id_fk, pns_napomena, IFNULL(pns_popust, 0), IFNULL(pns_pov_nak, 0), IFNULL(pns_tot_pov_nak, 0)
    FROM Stavke_DTable;
  COMMIT;
  SET p_RetVal_ID = v_id;
  SELECT v_id AS pnz_id_pk;
END
GO
-- Management_Update_PONUDA_ALL: zaglavlje ponude i stavke (stavke ponude zamjenjuju se stavkama iz @Stavke_DTable).
CREATE OR REPLACE PROCEDURE Management_Update_PONUDA_ALL(IN p_pnz_id_pk INT, IN p_pnz_broj INT, IN p_pnz_nadnevak DATETIME,
    IN p_pnz_dj_id_fk INT, IN p_pnz_tv_id_fk INT, IN p_pnz_na_id_fk INT, IN p_pnz_napomena VARCHAR(200),
    IN p_pnz_status BOOLEAN)
COMMENT '@Stavke_DTable udt_PONUDA_STAVKE'
BEGIN
  DECLARE EXIT HANDLER FOR SQLEXCEPTION BEGIN ROLLBACK; RESIGNAL; END;
  START TRANSACTION;
  UPDATE PONUDA_ZAGLAVLJE
  SET pnz_broj = IFNULL(p_pnz_broj, pnz_broj), pnz_nadnevak = IFNULL(p_pnz_nadnevak, pnz_nadnevak),
      pnz_dj_id_fk = p_pnz_dj_id_fk, pnz_tv_id_fk = p_pnz_tv_id_fk, pnz_na_id_fk = p_pnz_na_id_fk,
      pnz_napomena = p_pnz_napomena, pnz_status = IFNULL(p_pnz_status, 0)
  WHERE pnz_id_pk = p_pnz_id_pk;
  DELETE FROM PONUDA_STAVKE WHERE pns_ponuda_id_fk = p_pnz_id_pk;
  INSERT INTO PONUDA_STAVKE (pns_ponuda_id_fk, pns_artikal_id_fk, pns_cijena_bez_popusta, pns_cijena, pns_kolicina,
      pns_iznos_bez_popusta, pns_iznos, pns_pdv, pns_gpdv_id_fk, pns_napomena, pns_popust, pns_pov_nak, pns_tot_pov_nak)
    SELECT p_pnz_id_pk, pns_artikal_id_fk, pns_cijena_bez_popusta, pns_cijena, pns_kolicina, pns_iznos_bez_popusta,
           pns_iznos, pns_pdv, pns_gpdv_id_fk, pns_napomena, IFNULL(pns_popust, 0), IFNULL(pns_pov_nak, 0),
           IFNULL(pns_tot_pov_nak, 0)
    FROM Stavke_DTable;
  COMMIT;
END
GO
CREATE OR REPLACE PROCEDURE Management_Update_PONUDA_STATUS(IN p_pnz_id_pk INT, IN p_pnz_status BOOLEAN)
BEGIN
  UPDATE PONUDA_ZAGLAVLJE SET pnz_status = IFNULL(p_pnz_status, 0) WHERE pnz_id_pk = p_pnz_id_pk;
END
GO

-- MANAGEMENT: DNEVNIK POKRETANJA PROGRAMA

-- Management_Get_START_LOG: pokretanja kase (NULL ili -1 = sve kase) u danima razdoblja; sp_time je vrijeme pokretanja.
CREATE OR REPLACE PROCEDURE Management_Get_START_LOG(IN p_sp_ks_id_fk INT, IN p_day_start DATETIME, IN p_day_end DATETIME)
BEGIN
  SET p_sp_ks_id_fk = NULLIF(p_sp_ks_id_fk, -1);
  SET p_day_start = IFNULL(p_day_start, '2000-01-01');
  SET p_day_end = IFNULL(p_day_end, '2100-01-01');
  SELECT l.sp_id_pk, l.sp_nadnevak, l.sp_start, l.sp_start AS sp_time, l.sp_ks_id_fk, k.ks_name
  FROM START_LOG l LEFT JOIN KASE k ON k.ks_id_pk = l.sp_ks_id_fk
  WHERE l.sp_nadnevak >= DATE(p_day_start) AND l.sp_nadnevak < DATE(p_day_end) + INTERVAL 1 DAY
    AND (p_sp_ks_id_fk IS NULL OR l.sp_ks_id_fk = p_sp_ks_id_fk)
  ORDER BY l.sp_start, l.sp_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Management_Insert_START_LOG(IN p_sp_nadnevak DATETIME, IN p_sp_start DATETIME, IN p_sp_ks_id_fk INT)
BEGIN
  INSERT INTO START_LOG (sp_nadnevak, sp_start, sp_ks_id_fk)
  VALUES (IFNULL(p_sp_nadnevak, CURDATE()), IFNULL(p_sp_start, NOW()), p_sp_ks_id_fk);
  SELECT LAST_INSERT_ID() AS sp_id_pk;
END
GO

-- MANAGEMENT: ISPRAVCI RACUNA (podaci koje okidaci racuna dopustaju mijenjati)

-- Management_Update_RACUN_ARCHIVE_POVEZNICA: veza racuna s izvornim racunom (storno).
CREATE OR REPLACE PROCEDURE Management_Update_RACUN_ARCHIVE_POVEZNICA(IN p_rz_id_pk INT, IN p_rz_fis_racun_source_id INT)
BEGIN
  UPDATE RACUN_ZAGLAVLJE SET rz_fis_racun_source_id = p_rz_fis_racun_source_id WHERE rz_id_pk = p_rz_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Management_Update_RACUN_DATUM_DOSPIJECA(IN p_rz_id_pk INT, IN p_rz_datum_dospijeca DATETIME)
BEGIN
  UPDATE RACUN_ZAGLAVLJE SET rz_datum_dospijeca = p_rz_datum_dospijeca WHERE rz_id_pk = p_rz_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Management_Update_RACUN_NAPOMENA(IN p_rz_id_pk INT, IN p_rz_napomena VARCHAR(200))
BEGIN
  UPDATE RACUN_ZAGLAVLJE SET rz_napomena = p_rz_napomena WHERE rz_id_pk = p_rz_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Management_Update_RACUN_OSOBA(IN p_rz_id_pk INT, IN p_rz_narucitelj_id_fk INT)
BEGIN
  UPDATE RACUN_ZAGLAVLJE SET rz_narucitelj_id_fk = p_rz_narucitelj_id_fk WHERE rz_id_pk = p_rz_id_pk;
END
GO
CREATE OR REPLACE PROCEDURE Management_Update_RACUN_TVRTKA(IN p_rz_id_pk INT, IN p_rz_tvrtka_id_fk INT)
BEGIN
  UPDATE RACUN_ZAGLAVLJE SET rz_tvrtka_id_fk = p_rz_tvrtka_id_fk WHERE rz_id_pk = p_rz_id_pk;
END
GO

-- POSEBNE PROCEDURE

-- xxx_Custom_CALVATEC_Pregledi_Get_RACUNI_STAVKE_PO_GRUPI_ARTIKALA: stavke racuna vremenskog razdoblja s artiklima
-- jedne grupe artikala.
CREATE OR REPLACE PROCEDURE xxx_Custom_CALVATEC_Pregledi_Get_RACUNI_STAVKE_PO_GRUPI_ARTIKALA(IN p_day_start DATETIME,
    IN p_day_end DATETIME, IN p_grupa_artikala_id INT)
BEGIN
  SET p_day_start = IFNULL(p_day_start, '2000-01-01');
  SET p_day_end = IFNULL(p_day_end, '2100-01-01');
  SELECT z.rz_id_pk, z.rz_broj, z.rz_broj_full, z.rz_vrijeme, z.rz_dan, d.dj_name, np.np_name, a.ar_id_pk, a.ar_sifra,
         a.ar_naziv, a.ar_jmj, ga.ga_name, s.rs_kolicina, s.rs_cijena, s.rs_iznos_bez_popusta, s.rs_iznos, s.rs_pdv,
         s.rs_tot_pov_naknada
  FROM RACUN_STAVKE s
    JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = s.rs_racun_id_fk
    JOIN ARTIKLI a ON a.ar_id_pk = s.rs_artikal_id_fk
    LEFT JOIN GRUPE_ARTIKALA ga ON ga.ga_id_pk = a.ar_grupa_fk
    LEFT JOIN DJELATNICI d ON d.dj_id_pk = z.rz_djelatnik_id_fk
    LEFT JOIN NACINI_PLACANJA np ON np.np_id_pk = z.rz_placanje_id_fk
  WHERE z.rz_vrijeme BETWEEN p_day_start AND p_day_end
    AND a.ar_grupa_fk <=> NULLIF(p_grupa_artikala_id, -1)
  ORDER BY z.rz_vrijeme, z.rz_id_pk, s.rs_id_pk;
END
GO
-- xxx_Custom_KARTICE_M2PAY_Insert_Transakcija: transakcija kartice (M2PAY terminal) uz racun; vraca njen id.
CREATE OR REPLACE PROCEDURE xxx_Custom_KARTICE_M2PAY_Insert_Transakcija(IN p_m2pay_rz_id_fk INT, IN p_m2pay_vrijeme DATETIME,
    IN p_m2pay_Var_transactionResultId VARCHAR(30), IN p_m2pay_Var_RESULT_transactionID VARCHAR(40),
    IN p_m2pay_Var_RESULT_FinStatus VARCHAR(20), IN p_m2pay_Var_PRINT_merchantName VARCHAR(50),
    IN p_m2pay_Var_PRINT_merchantAddress VARCHAR(50), IN p_m2pay_Var_PRINT_Time DATETIME,
    IN p_m2pay_Var_PRINT_STATUS VARCHAR(20), IN p_m2pay_Var_PRINT_Transaction_Type VARCHAR(20),
    IN p_m2pay_Var_PRINT_Iznos DECIMAL(18,2), IN p_m2pay_Var_PRINT_Tip DECIMAL(18,2), IN p_m2pay_Var_PRINT_Ukupno DECIMAL(18,2),
    IN p_m2pay_Var_PRINT_ID_Terminala VARCHAR(20), IN p_m2pay_Var_PRINT_ID_Trgovca VARCHAR(20),
    IN p_m2pay_Var_PRINT_ID_KARTICA_Name VARCHAR(20), IN p_m2pay_Var_PRINT_ID_KARTICA_ID VARCHAR(20),
    IN p_m2pay_Var_PRINT_Nacin_Unosa VARCHAR(20), IN p_m2pay_Var_PRINT_Provjere VARCHAR(20),
    IN p_m2pay_Var_PRINT_Vrsta_Kartice VARCHAR(20), IN p_m2pay_Var_PRINT_Broj_Odobrenja VARCHAR(20),
    IN p_m2pay_Var_PRINT_GUID VARCHAR(50), IN p_m2pay_Var_PRINT_GUID_STORNO_PRODAJE VARCHAR(50),
    IN p_m2pay_Var_PRINT_RRN VARCHAR(20), IN p_m2pay_Var_PRINT_AID VARCHAR(20), IN p_m2pay_Var_PRINT_TVR VARCHAR(20),
    IN p_m2pay_Var_PRINT_IAD VARCHAR(50), IN p_m2pay_Var_PRINT_TSI VARCHAR(20), IN p_m2pay_Var_PRINT_ARC VARCHAR(20))
BEGIN
  INSERT INTO M2PAY_TRANSAKCIJE (m2pay_rz_id_fk, m2pay_vrijeme, m2pay_Var_transactionResultId,
      m2pay_Var_RESULT_transactionID, m2pay_Var_RESULT_FinStatus, m2pay_Var_PRINT_merchantName,
      m2pay_Var_PRINT_merchantAddress, m2pay_Var_PRINT_Time, m2pay_Var_PRINT_STATUS, m2pay_Var_PRINT_Transaction_Type,
      m2pay_Var_PRINT_Iznos, m2pay_Var_PRINT_Tip, m2pay_Var_PRINT_Ukupno, m2pay_Var_PRINT_ID_Terminala,
      m2pay_Var_PRINT_ID_Trgovca, m2pay_Var_PRINT_ID_KARTICA_Name, m2pay_Var_PRINT_ID_KARTICA_ID, m2pay_Var_PRINT_Nacin_Unosa,
      m2pay_Var_PRINT_Provjere, m2pay_Var_PRINT_Vrsta_Kartice, m2pay_Var_PRINT_Broj_Odobrenja, m2pay_Var_PRINT_GUID,
      m2pay_Var_PRINT_GUID_STORNO_PRODAJE, m2pay_Var_PRINT_RRN, m2pay_Var_PRINT_AID, m2pay_Var_PRINT_TVR,
      m2pay_Var_PRINT_IAD, m2pay_Var_PRINT_TSI, m2pay_Var_PRINT_ARC)
  VALUES (p_m2pay_rz_id_fk, IFNULL(p_m2pay_vrijeme, NOW()), p_m2pay_Var_transactionResultId,
      p_m2pay_Var_RESULT_transactionID, p_m2pay_Var_RESULT_FinStatus, p_m2pay_Var_PRINT_merchantName,
      p_m2pay_Var_PRINT_merchantAddress, p_m2pay_Var_PRINT_Time, p_m2pay_Var_PRINT_STATUS, p_m2pay_Var_PRINT_Transaction_Type,
      p_m2pay_Var_PRINT_Iznos, p_m2pay_Var_PRINT_Tip, p_m2pay_Var_PRINT_Ukupno, p_m2pay_Var_PRINT_ID_Terminala,
      p_m2pay_Var_PRINT_ID_Trgovca, p_m2pay_Var_PRINT_ID_KARTICA_Name, p_m2pay_Var_PRINT_ID_KARTICA_ID,
      p_m2pay_Var_PRINT_Nacin_Unosa, p_m2pay_Var_PRINT_Provjere, p_m2pay_Var_PRINT_Vrsta_Kartice,
      p_m2pay_Var_PRINT_Broj_Odobrenja, p_m2pay_Var_PRINT_GUID, p_m2pay_Var_PRINT_GUID_STORNO_PRODAJE,
      p_m2pay_Var_PRINT_RRN, p_m2pay_Var_PRINT_AID, p_m2pay_Var_PRINT_TVR, p_m2pay_Var_PRINT_IAD, p_m2pay_Var_PRINT_TSI,
      p_m2pay_Var_PRINT_ARC);
  SELECT LAST_INSERT_ID() AS m2pay_id_pk;
END
GO
-- xxx_Custom_M2PAY_Get_Transakcije: transakcije kartica vremenskog razdoblja, uz filtre koje pozivatelj salje samo
-- kad ih koristi (id, racun, status, vrsta transakcije); s punim brojem racuna.
CREATE OR REPLACE PROCEDURE xxx_Custom_M2PAY_Get_Transakcije(IN p_m2pay_vrijeme_start DATETIME, IN p_m2pay_vrijeme_end DATETIME,
    IN p_m2pay_id_pk INT, IN p_m2pay_rz_id_fk INT, IN p_m2pay_Var_PRINT_STATUS VARCHAR(20),
    IN p_m2pay_Var_PRINT_Transaction_Type VARCHAR(20))
BEGIN
  SET p_m2pay_vrijeme_start = IFNULL(p_m2pay_vrijeme_start, '2000-01-01');
  SET p_m2pay_vrijeme_end = IFNULL(p_m2pay_vrijeme_end, '2100-01-01');
  SELECT m.*, z.rz_broj, z.rz_broj_full
  FROM M2PAY_TRANSAKCIJE m LEFT JOIN RACUN_ZAGLAVLJE z ON z.rz_id_pk = m.m2pay_rz_id_fk
  WHERE m.m2pay_vrijeme BETWEEN p_m2pay_vrijeme_start AND p_m2pay_vrijeme_end
    AND (p_m2pay_id_pk IS NULL OR m.m2pay_id_pk = p_m2pay_id_pk)
    AND (p_m2pay_rz_id_fk IS NULL OR m.m2pay_rz_id_fk = p_m2pay_rz_id_fk)
    AND (p_m2pay_Var_PRINT_STATUS IS NULL OR m.m2pay_Var_PRINT_STATUS = p_m2pay_Var_PRINT_STATUS)
    AND (p_m2pay_Var_PRINT_Transaction_Type IS NULL OR m.m2pay_Var_PRINT_Transaction_Type = p_m2pay_Var_PRINT_Transaction_Type)
  ORDER BY m.m2pay_vrijeme, m.m2pay_id_pk;
END
GO
-- == end section: sales, reviews, reports, management ==
--
-- == section: system and service (System_*, Servis_*) ==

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
