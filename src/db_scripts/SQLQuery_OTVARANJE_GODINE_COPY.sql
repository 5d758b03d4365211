-- SQLQuery_OTVARANJE_GODINE_COPY.sql
-- Otvaranje nove poslovne godine: osnovni podaci prethodne godine (BluePOSM_DB_SRC) prelaze u novu bazu
-- (BluePOSM_DB_DEST) s istim kljucevima, pa prijenos stanja skladista (pocetno stanje po artiklima) i
-- dokumenti nove godine pokazuju na iste artikle, grupe, djelatnike i partnere. Program zamjenjuje oba imena
-- stvarnim imenima baza, uklanja retke GO i izvodi skriptu kao jednu cjelinu na bazi prethodne godine
-- (mod_database_OTVARANJE_POSLOVNE_GODINE), nakon sto je nova baza dobila tablice i sustavske podatke.
-- Sustavske tablice (SYS_*) nova baza ima iz SQLQuery_FILL_SYS_DATA.sql; racuni, dokumenti i evidencije ostaju
-- u svojoj godini.

DELETE FROM `BluePOSM_DB_DEST`.GRUPE_PDV;
INSERT INTO `BluePOSM_DB_DEST`.GRUPE_PDV (gpdv_id_pk, gpdv_name, gpdv_postotak, gpdv_text_porezne_obveze, gpdv_type)
  SELECT gpdv_id_pk, gpdv_name, gpdv_postotak, gpdv_text_porezne_obveze, gpdv_type FROM `BluePOSM_DB_SRC`.GRUPE_PDV;

DELETE FROM `BluePOSM_DB_DEST`.GRUPE_ARTIKALA;
INSERT INTO `BluePOSM_DB_DEST`.GRUPE_ARTIKALA (ga_id_pk, ga_name, ga_order_index)
  SELECT ga_id_pk, ga_name, ga_order_index FROM `BluePOSM_DB_SRC`.GRUPE_ARTIKALA;

DELETE FROM `BluePOSM_DB_DEST`.ARTIKLI;
INSERT INTO `BluePOSM_DB_DEST`.ARTIKLI (ar_id_pk, ar_sifra, ar_kpd_sifra, ar_barcode, ar_naziv, ar_jmj, ar_pdv_fk, ar_cijena_vpc, ar_cijena_mpc_1, ar_cijena_mpc_2, ar_cijena_mpc_3, ar_min_kol, ar_grupa_fk, ar_povratna_naknada, ar_description, ar_color_index, ar_size_index, ar_is_active, ar_kat_id_fk, ar_kalo)
  SELECT ar_id_pk, ar_sifra, ar_kpd_sifra, ar_barcode, ar_naziv, ar_jmj, ar_pdv_fk, ar_cijena_vpc, ar_cijena_mpc_1, ar_cijena_mpc_2, ar_cijena_mpc_3, ar_min_kol, ar_grupa_fk, ar_povratna_naknada, ar_description, ar_color_index, ar_size_index, ar_is_active, ar_kat_id_fk, ar_kalo FROM `BluePOSM_DB_SRC`.ARTIKLI;

DELETE FROM `BluePOSM_DB_DEST`.ARTIKLI_BAR_KODOVI;
INSERT INTO `BluePOSM_DB_DEST`.ARTIKLI_BAR_KODOVI (arbk_id_pk, arbk_ar_id_fk, arbk_ar_barcode)
  SELECT arbk_id_pk, arbk_ar_id_fk, arbk_ar_barcode FROM `BluePOSM_DB_SRC`.ARTIKLI_BAR_KODOVI;

DELETE FROM `BluePOSM_DB_DEST`.DJELATNICI;
INSERT INTO `BluePOSM_DB_DEST`.DJELATNICI (dj_id_pk, dj_name, dj_oznaka, dj_sifra, dj_barcode, dj_oib, dj_adresa, dj_mjesto, dj_tel, dj_mob, dj_note, dj_status, dj_active, dj_work_start, dj_work_end)
  SELECT dj_id_pk, dj_name, dj_oznaka, dj_sifra, dj_barcode, dj_oib, dj_adresa, dj_mjesto, dj_tel, dj_mob, dj_note, dj_status, dj_active, dj_work_start, dj_work_end FROM `BluePOSM_DB_SRC`.DJELATNICI;

DELETE FROM `BluePOSM_DB_DEST`.DOBAVLJACI;
INSERT INTO `BluePOSM_DB_DEST`.DOBAVLJACI (do_id_pk, do_name, do_adresa, do_mjesto, do_oib, do_maticni_broj, do_ziro_racun, do_tel, do_fax, do_kontakt_osoba, do_kontakt_osoba_mob, do_biljeska)
  SELECT do_id_pk, do_name, do_adresa, do_mjesto, do_oib, do_maticni_broj, do_ziro_racun, do_tel, do_fax, do_kontakt_osoba, do_kontakt_osoba_mob, do_biljeska FROM `BluePOSM_DB_SRC`.DOBAVLJACI;

DELETE FROM `BluePOSM_DB_DEST`.TVRTKE;
INSERT INTO `BluePOSM_DB_DEST`.TVRTKE (tv_id_pk, tv_sifra, tv_ime, tv_adresa, tv_adresa_broj, tv_mjesto, tv_mjesto_postanski_broj, tv_state, tv_oib, tv_porezni_broj, tv_maticni_broj, tv_iban, tv_tel, tv_email, tv_kontakt_osoba, tv_note, tv_odgoda_placanja, tv_stop_tvrtka)
  SELECT tv_id_pk, tv_sifra, tv_ime, tv_adresa, tv_adresa_broj, tv_mjesto, tv_mjesto_postanski_broj, tv_state, tv_oib, tv_porezni_broj, tv_maticni_broj, tv_iban, tv_tel, tv_email, tv_kontakt_osoba, tv_note, tv_odgoda_placanja, tv_stop_tvrtka FROM `BluePOSM_DB_SRC`.TVRTKE;

DELETE FROM `BluePOSM_DB_DEST`.NARUCITELJI;
INSERT INTO `BluePOSM_DB_DEST`.NARUCITELJI (na_id_pk, na_ime, na_tvrtka_fk, na_djelatno_mjesto, na_kucna_adresa, na_adresa_broj, na_mjesto, na_mjesto_postanski_broj, na_state, na_oib, na_porezni_broj, na_tel, na_tel_u_tvrtci, na_mob, na_biljeska)
  SELECT na_id_pk, na_ime, na_tvrtka_fk, na_djelatno_mjesto, na_kucna_adresa, na_adresa_broj, na_mjesto, na_mjesto_postanski_broj, na_state, na_oib, na_porezni_broj, na_tel, na_tel_u_tvrtci, na_mob, na_biljeska FROM `BluePOSM_DB_SRC`.NARUCITELJI;

DELETE FROM `BluePOSM_DB_DEST`.MJESTA_OTPREME;
INSERT INTO `BluePOSM_DB_DEST`.MJESTA_OTPREME (mo_id_pk, mo_oznaka, mo_note)
  SELECT mo_id_pk, mo_oznaka, mo_note FROM `BluePOSM_DB_SRC`.MJESTA_OTPREME;

DELETE FROM `BluePOSM_DB_DEST`.NACINI_PLACANJA;
INSERT INTO `BluePOSM_DB_DEST`.NACINI_PLACANJA (np_id_pk, np_name, np_category_fk, np_index, np_sort, np_kar_provizija, np_active)
  SELECT np_id_pk, np_name, np_category_fk, np_index, np_sort, np_kar_provizija, np_active FROM `BluePOSM_DB_SRC`.NACINI_PLACANJA;

DELETE FROM `BluePOSM_DB_DEST`.KASE;
INSERT INTO `BluePOSM_DB_DEST`.KASE (ks_id_pk, ks_name, ks_description)
  SELECT ks_id_pk, ks_name, ks_description FROM `BluePOSM_DB_SRC`.KASE;

DELETE FROM `BluePOSM_DB_DEST`.GRUPE_TOUCH_SCREEN;
INSERT INTO `BluePOSM_DB_DEST`.GRUPE_TOUCH_SCREEN (gt_id_pk, gt_name, gt_order_index, gt_color_index, gt_active)
  SELECT gt_id_pk, gt_name, gt_order_index, gt_color_index, gt_active FROM `BluePOSM_DB_SRC`.GRUPE_TOUCH_SCREEN;

DELETE FROM `BluePOSM_DB_DEST`.GRUPE_TOUCH_SCREEN_ARTIKLI;
INSERT INTO `BluePOSM_DB_DEST`.GRUPE_TOUCH_SCREEN_ARTIKLI (gt_id_fk, ar_id_fk, gt_ar_order)
  SELECT gt_id_fk, ar_id_fk, gt_ar_order FROM `BluePOSM_DB_SRC`.GRUPE_TOUCH_SCREEN_ARTIKLI;

-- Administratori: pocetni administrator nove baze ustupa mjesto administratorima prethodne godine
-- (okidac sys_owner_bckp ne dopusta brisanje zadnjeg administratora, pa se pocetni brise tek nakon prijenosa).
UPDATE `BluePOSM_DB_DEST`.SYS_ADMINISTRATOR SET adm_id_pk = -adm_id_pk, adm_name = NULL, adm_password = NULL, adm_rf_id = NULL
  WHERE EXISTS (SELECT 1 FROM `BluePOSM_DB_SRC`.SYS_ADMINISTRATOR);
INSERT INTO `BluePOSM_DB_DEST`.SYS_ADMINISTRATOR (adm_id_pk, adm_name, adm_password, adm_rf_id)
  SELECT adm_id_pk, adm_name, adm_password, adm_rf_id FROM `BluePOSM_DB_SRC`.SYS_ADMINISTRATOR;
DELETE FROM `BluePOSM_DB_DEST`.SYS_ADMINISTRATOR WHERE adm_id_pk < 0;
