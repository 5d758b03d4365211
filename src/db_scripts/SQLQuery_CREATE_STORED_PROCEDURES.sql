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
