-- SQLQuery_UPDATE_TO_CURRENT.sql
-- Dovodi bazu poslovne godine na trenutni oblik (verzija 5.3.1). Izvodi se dvaput u istom azuriranju
-- (mod_database_UPDATE_BAZE_PODATAKA: ova skripta, brisanje procedura i tipova, ova skripta, tipovi, procedure),
-- pa je svaki dio ponovljiv: CREATE TABLE IF NOT EXISTS, ADD COLUMN IF NOT EXISTS, CREATE OR REPLACE, INSERT IGNORE.
-- Dijeli se na retcima GO.

-- Tablice koje nedostaju (oblik kao u SQLQuery_CREATE_TABLES.sql).
CREATE TABLE IF NOT EXISTS SYS_VERSION (
  syvs_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  syvs_nr_1 INT NULL,
  syvs_nr_2 INT NULL,
  syvs_nr_3 INT NULL
);
CREATE TABLE IF NOT EXISTS SYS_PRINTERI (
  sypr_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  sypr_name VARCHAR(50) NULL,
  sypr_N INT NULL,
  sypr_B1 INT NULL,
  sypr_B2 INT NULL,
  sypr_cntr_text_normal VARCHAR(200) NULL,
  sypr_cntr_text_bold_1 VARCHAR(200) NULL,
  sypr_cntr_text_bold_2 VARCHAR(200) NULL,
  sypr_cntr_ladica VARCHAR(200) NULL,
  sypr_cntr_rezac VARCHAR(200) NULL
);
CREATE TABLE IF NOT EXISTS SYS_ARTIKAL_KATEGORIJA (
  syak_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  syak_name VARCHAR(30) NULL
);
CREATE TABLE IF NOT EXISTS SYS_JMJ (
  sy_jmj_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  sy_jmj_name VARCHAR(5) NULL
);
CREATE TABLE IF NOT EXISTS SYS_PLACANJA (
  sypl_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  sypl_name_long VARCHAR(50) NULL,
  sypl_name_short VARCHAR(5) NULL,
  sypl_sort INT NULL
);
CREATE TABLE IF NOT EXISTS SYS_ADMINISTRATOR (
  adm_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  adm_name VARCHAR(50) NULL,
  adm_password INT NULL,
  adm_rf_id VARCHAR(25) NULL,
  CONSTRAINT UQ_SYS_ADMINISTRATOR_adm_name UNIQUE (adm_name),
  CONSTRAINT UQ_SYS_ADMINISTRATOR_adm_password UNIQUE (adm_password)
);
CREATE TABLE IF NOT EXISTS GRUPE_PDV (
  gpdv_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  gpdv_name VARCHAR(20) NULL,
  gpdv_postotak DECIMAL(9,2) NULL,
  gpdv_text_porezne_obveze VARCHAR(150) NULL,
  gpdv_type INT NULL,
  CONSTRAINT UQ_GRUPE_PDV_name UNIQUE (gpdv_name)
);
CREATE TABLE IF NOT EXISTS GRUPE_ARTIKALA (
  ga_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ga_name VARCHAR(20) NULL,
  ga_order_index INT NULL,
  CONSTRAINT UQ_GRUPE_ARTIKALA_name UNIQUE (ga_name)
);
CREATE TABLE IF NOT EXISTS ARTIKLI (
  ar_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ar_sifra VARCHAR(15) NULL,
  ar_kpd_sifra VARCHAR(10) NULL,
  ar_barcode VARCHAR(30) NULL,
  ar_naziv VARCHAR(50) NULL,
  ar_jmj VARCHAR(5) NULL,
  ar_pdv_fk INT NULL,
  ar_cijena_vpc DECIMAL(18,2) NULL,
  ar_cijena_mpc_1 DECIMAL(18,2) NULL,
  ar_cijena_mpc_2 DECIMAL(18,2) NULL,
  ar_cijena_mpc_3 DECIMAL(18,2) NULL,
  ar_min_kol DECIMAL(18,2) NULL,
  ar_grupa_fk INT NULL,
  ar_povratna_naknada DECIMAL(18,2) NULL,
  ar_description VARCHAR(300) NULL,
  ar_color_index INT NULL,
  ar_size_index INT NULL,
  ar_is_active BOOLEAN NULL,
  ar_kat_id_fk INT NULL,
  ar_kalo INT NULL,
  CONSTRAINT UQ_ARTIKLI_ar_sifra UNIQUE (ar_sifra),
  CONSTRAINT UQ_ARTIKLI_ar_naziv UNIQUE (ar_naziv),
  KEY IX_ARTIKLI_ar_barcode (ar_barcode)
);
CREATE TABLE IF NOT EXISTS ARTIKLI_BAR_KODOVI (
  arbk_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  arbk_ar_id_fk VARCHAR(15) NULL,
  arbk_ar_barcode VARCHAR(30) NULL,
  KEY IX_ARTIKLI_BAR_KODOVI_barcode (arbk_ar_barcode)
);
CREATE TABLE IF NOT EXISTS DJELATNICI (
  dj_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  dj_name VARCHAR(30) NULL,
  dj_oznaka VARCHAR(20) NULL,
  dj_sifra VARCHAR(10) NULL,
  dj_barcode VARCHAR(30) NULL,
  dj_oib VARCHAR(20) NULL,
  dj_adresa VARCHAR(30) NULL,
  dj_mjesto VARCHAR(30) NULL,
  dj_tel VARCHAR(15) NULL,
  dj_mob VARCHAR(15) NULL,
  dj_note VARCHAR(40) NULL,
  dj_status VARCHAR(1) NULL,
  dj_active BOOLEAN NULL,
  dj_work_start DATETIME NULL,
  dj_work_end DATETIME NULL,
  CONSTRAINT UQ_DJELATNICI_dj_name UNIQUE (dj_name),
  CONSTRAINT UQ_DJELATNICI_dj_sifra UNIQUE (dj_sifra),
  CONSTRAINT UQ_DJELATNICI_dj_oznaka UNIQUE (dj_oznaka)
);
CREATE TABLE IF NOT EXISTS DOBAVLJACI (
  do_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  do_name VARCHAR(50) NULL,
  do_adresa VARCHAR(50) NULL,
  do_mjesto VARCHAR(50) NULL,
  do_oib VARCHAR(25) NULL,
  do_maticni_broj VARCHAR(25) NULL,
  do_ziro_racun VARCHAR(25) NULL,
  do_tel VARCHAR(15) NULL,
  do_fax VARCHAR(15) NULL,
  do_kontakt_osoba VARCHAR(25) NULL,
  do_kontakt_osoba_mob VARCHAR(15) NULL,
  do_biljeska VARCHAR(40) NULL,
  CONSTRAINT UQ_DOBAVLJACI_do_name UNIQUE (do_name)
);
CREATE TABLE IF NOT EXISTS TVRTKE (
  tv_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  tv_sifra VARCHAR(30) NULL,
  tv_ime VARCHAR(100) NULL,
  tv_adresa VARCHAR(50) NULL,
  tv_adresa_broj VARCHAR(10) NULL,
  tv_mjesto VARCHAR(50) NULL,
  tv_mjesto_postanski_broj VARCHAR(10) NULL,
  tv_state VARCHAR(50) NULL,
  tv_oib VARCHAR(25) NULL,
  tv_porezni_broj VARCHAR(50) NULL,
  tv_maticni_broj VARCHAR(25) NULL,
  tv_iban VARCHAR(30) NULL,
  tv_tel VARCHAR(15) NULL,
  tv_email VARCHAR(50) NULL,
  tv_kontakt_osoba VARCHAR(20) NULL,
  tv_note VARCHAR(40) NULL,
  tv_odgoda_placanja INT NULL,
  tv_stop_tvrtka BOOLEAN NULL,
  CONSTRAINT UQ_TVRTKE_tv_ime UNIQUE (tv_ime)
);
CREATE TABLE IF NOT EXISTS NARUCITELJI (
  na_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  na_ime VARCHAR(100) NULL,
  na_tvrtka_fk INT NULL,
  na_djelatno_mjesto VARCHAR(20) NULL,
  na_kucna_adresa VARCHAR(25) NULL,
  na_adresa_broj VARCHAR(10) NULL,
  na_mjesto VARCHAR(25) NULL,
  na_mjesto_postanski_broj VARCHAR(10) NULL,
  na_state VARCHAR(50) NULL,
  na_oib VARCHAR(15) NULL,
  na_porezni_broj VARCHAR(50) NULL,
  na_tel VARCHAR(15) NULL,
  na_tel_u_tvrtci VARCHAR(15) NULL,
  na_mob VARCHAR(15) NULL,
  na_biljeska VARCHAR(40) NULL,
  CONSTRAINT UQ_NARUCITELJI_na_ime UNIQUE (na_ime)
);
CREATE TABLE IF NOT EXISTS MJESTA_OTPREME (
  mo_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  mo_oznaka VARCHAR(20) NULL,
  mo_note VARCHAR(20) NULL,
  CONSTRAINT UQ_MJESTA_OTPREME_oznaka UNIQUE (mo_oznaka)
);
CREATE TABLE IF NOT EXISTS NACINI_PLACANJA (
  np_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  np_name VARCHAR(20) NULL,
  np_category_fk INT NULL,
  np_index INT NULL,
  np_sort INT NULL,
  np_kar_provizija DECIMAL(9,2) NULL,
  np_active BOOLEAN NULL,
  CONSTRAINT UQ_NACINI_PLACANJA_name UNIQUE (np_name)
);
CREATE TABLE IF NOT EXISTS KASE (
  ks_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ks_name VARCHAR(20) NULL,
  ks_description VARCHAR(50) NULL,
  CONSTRAINT UQ_KASE_ks_name UNIQUE (ks_name)
);
CREATE TABLE IF NOT EXISTS GRUPE_TOUCH_SCREEN (
  gt_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  gt_name VARCHAR(30) NULL,
  gt_order_index INT NULL,
  gt_color_index INT NULL,
  gt_active BOOLEAN NULL,
  CONSTRAINT UQ_GRUPE_TOUCH_SCREEN_gt_name UNIQUE (gt_name)
);
CREATE TABLE IF NOT EXISTS GRUPE_TOUCH_SCREEN_ARTIKLI (
  gt_id_fk INT NOT NULL,
  ar_id_fk INT NOT NULL,
  gt_ar_order INT NULL,
  PRIMARY KEY (gt_id_fk, ar_id_fk),
  KEY IX_GRUPE_TOUCH_SCREEN_ARTIKLI_ar (ar_id_fk)
);
CREATE TABLE IF NOT EXISTS RACUN_ZAGLAVLJE (
  rz_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  rz_broj INT NULL,
  rz_sufix VARCHAR(50) NULL,
  rz_broj_full VARCHAR(50) NULL,
  rz_vrijeme DATETIME NULL,
  rz_dan DATETIME NULL,
  rz_nadnevak_isporuke DATETIME NULL,
  rz_datum_dospijeca DATETIME NULL,
  rz_kasa_id_fk INT NULL,
  rz_djelatnik_id_fk INT NULL,
  rz_tvrtka_id_fk INT NULL,
  rz_narucitelj_id_fk INT NULL,
  rz_placanje_id_fk INT NULL,
  rz_pl_1_id_fk INT NULL,
  rz_pl_2_id_fk INT NULL,
  rz_pl_3_id_fk INT NULL,
  rz_pl_1_iznos DECIMAL(18,2) NULL,
  rz_pl_2_iznos DECIMAL(18,2) NULL,
  rz_pl_3_iznos DECIMAL(18,2) NULL,
  rz_pdv DECIMAL(18,2) NULL,
  rz_iznos_bez_popusta DECIMAL(18,2) NULL,
  rz_popust DECIMAL(18,2) NULL,
  rz_iznos DECIMAL(18,2) NULL,
  rz_tot_pov_naknada DECIMAL(18,2) NULL,
  rz_napomena VARCHAR(300) NULL,
  rz_sustav_pdva BOOLEAN NULL,
  rz_fis_type INT NULL,
  rz_fis_vrijeme_slanja DATETIME NULL,
  rz_fis_vrijeme_obrade DATETIME NULL,
  rz_fis_uuid VARCHAR(50) NULL,
  rz_fis_zastitni_kod VARCHAR(50) NULL,
  rz_fis_jir VARCHAR(50) NULL,
  rz_fis_paragon_broj VARCHAR(50) NULL,
  rz_fis_ozn_pos_pros VARCHAR(50) NULL,
  rz_fis_ozn_nap_uredaja VARCHAR(50) NULL,
  rz_fis_naknadna_dostava BOOLEAN NULL,
  rz_fis_storno_sign VARCHAR(1) NULL,
  rz_fis_racun_source_id INT NULL,
  rz_fis_np VARCHAR(1) NULL,
  rz_fis_nap_uuid VARCHAR(50) NULL,
  rz_fis_nap_vrijeme_slanja DATETIME NULL,
  rz_fis_nap_vrijeme_obrade DATETIME NULL,
  rz_fis_nap_iznos DECIMAL(18,2) NULL,
  rz_fis_nap_pl_id_fk INT NULL,
  rz_fis_nap_np VARCHAR(1) NULL,
  rz_fis_nap_fiskalizirano BOOLEAN NULL,
  rz_fis_nap_naknadna_dostava BOOLEAN NULL,
  rz_fis2_id VARCHAR(12) NULL,
  rz_fis2_posrednik VARCHAR(15) NULL,
  rz_fis2_br_narudzbenice VARCHAR(30) NULL,
  KEY IX_RACUN_ZAGLAVLJE_rz_dan (rz_dan),
  KEY IX_RACUN_ZAGLAVLJE_rz_vrijeme (rz_vrijeme),
  KEY IX_RACUN_ZAGLAVLJE_rz_broj (rz_broj)
);
CREATE TABLE IF NOT EXISTS RACUN_STAVKE (
  rs_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  rs_racun_id_fk INT NULL,
  rs_artikal_id_fk INT NULL,
  rs_cijena_bez_popusta DECIMAL(18,2) NULL,
  rs_cijena DECIMAL(18,2) NULL,
  rs_kolicina DECIMAL(18,3) NULL,
  rs_iznos_bez_popusta DECIMAL(18,2) NULL,
  rs_iznos DECIMAL(18,2) NULL,
  rs_pdv DECIMAL(18,2) NULL,
  rs_gpdv_id_fk INT NULL,
  rs_description VARCHAR(300) NULL,
  rs_popust DECIMAL(9,2) NULL,
  rs_pov_naknada DECIMAL(18,2) NULL,
  rs_tot_pov_naknada DECIMAL(18,2) NULL,
  rs_gpnp_id_fk INT NULL,
  rs_pnp DECIMAL(18,2) NULL,
  KEY IX_RACUN_STAVKE_racun (rs_racun_id_fk),
  KEY IX_RACUN_STAVKE_artikal (rs_artikal_id_fk)
);
CREATE TABLE IF NOT EXISTS M2PAY_TRANSAKCIJE (
  m2pay_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  m2pay_rz_id_fk INT NULL,
  m2pay_vrijeme DATETIME NULL,
  m2pay_Var_transactionResultId VARCHAR(30) NULL,
  m2pay_Var_RESULT_transactionID VARCHAR(40) NULL,
  m2pay_Var_RESULT_FinStatus VARCHAR(20) NULL,
  m2pay_Var_PRINT_merchantName VARCHAR(50) NULL,
  m2pay_Var_PRINT_merchantAddress VARCHAR(50) NULL,
  m2pay_Var_PRINT_Time DATETIME NULL,
  m2pay_Var_PRINT_STATUS VARCHAR(20) NULL,
  m2pay_Var_PRINT_Transaction_Type VARCHAR(20) NULL,
  m2pay_Var_PRINT_Iznos DECIMAL(18,2) NULL,
  m2pay_Var_PRINT_Tip DECIMAL(18,2) NULL,
  m2pay_Var_PRINT_Ukupno DECIMAL(18,2) NULL,
  m2pay_Var_PRINT_ID_Terminala VARCHAR(20) NULL,
  m2pay_Var_PRINT_ID_Trgovca VARCHAR(20) NULL,
  m2pay_Var_PRINT_ID_KARTICA_Name VARCHAR(20) NULL,
  m2pay_Var_PRINT_ID_KARTICA_ID VARCHAR(20) NULL,
  m2pay_Var_PRINT_Nacin_Unosa VARCHAR(20) NULL,
  m2pay_Var_PRINT_Provjere VARCHAR(20) NULL,
  m2pay_Var_PRINT_Vrsta_Kartice VARCHAR(20) NULL,
  m2pay_Var_PRINT_Broj_Odobrenja VARCHAR(20) NULL,
  m2pay_Var_PRINT_GUID VARCHAR(50) NULL,
  m2pay_Var_PRINT_GUID_STORNO_PRODAJE VARCHAR(50) NULL,
  m2pay_Var_PRINT_RRN VARCHAR(20) NULL,
  m2pay_Var_PRINT_AID VARCHAR(20) NULL,
  m2pay_Var_PRINT_TVR VARCHAR(20) NULL,
  m2pay_Var_PRINT_IAD VARCHAR(50) NULL,
  m2pay_Var_PRINT_TSI VARCHAR(20) NULL,
  m2pay_Var_PRINT_ARC VARCHAR(20) NULL,
  KEY IX_M2PAY_TRANSAKCIJE_racun (m2pay_rz_id_fk)
);
CREATE TABLE IF NOT EXISTS DNEVNI_POLOG (
  dp_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  dp_vrijeme DATETIME NULL,
  dp_iznos DECIMAL(18,2) NULL,
  KEY IX_DNEVNI_POLOG_dp_vrijeme (dp_vrijeme)
);
CREATE TABLE IF NOT EXISTS ACTIVITY_LOG (
  ac_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ac_time DATETIME NULL,
  ac_korisnik VARCHAR(50) NULL,
  ac_action VARCHAR(50) NULL,
  ac_description VARCHAR(100) NULL,
  KEY IX_ACTIVITY_LOG_ac_time (ac_time)
);
CREATE TABLE IF NOT EXISTS START_LOG (
  sp_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  sp_nadnevak DATETIME NULL,
  sp_start DATETIME NULL,
  sp_ks_id_fk INT NULL,
  KEY IX_START_LOG_sp_nadnevak (sp_nadnevak)
);
CREATE TABLE IF NOT EXISTS PONUDA_ZAGLAVLJE (
  pnz_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  pnz_broj INT NULL,
  pnz_nadnevak DATETIME NULL,
  pnz_dj_id_fk INT NULL,
  pnz_tv_id_fk INT NULL,
  pnz_na_id_fk INT NULL,
  pnz_napomena VARCHAR(200) NULL,
  pnz_status BOOLEAN NULL
);
CREATE TABLE IF NOT EXISTS PONUDA_STAVKE (
  pns_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  pns_ponuda_id_fk INT NULL,
  pns_artikal_id_fk INT NULL,
  pns_cijena_bez_popusta DECIMAL(18,2) NULL,
  pns_cijena DECIMAL(18,2) NULL,
  pns_kolicina DECIMAL(18,3) NULL,
  pns_iznos_bez_popusta DECIMAL(18,2) NULL,
  pns_iznos DECIMAL(18,2) NULL,
  pns_pdv DECIMAL(18,2) NULL,
  pns_gpdv_id_fk INT NULL,
  pns_napomena VARCHAR(300) NULL,
  pns_popust DECIMAL(9,2) NULL,
  pns_pov_nak DECIMAL(18,2) NULL,
  pns_tot_pov_nak DECIMAL(18,2) NULL,
  KEY IX_PONUDA_STAVKE_ponuda (pns_ponuda_id_fk)
);
CREATE TABLE IF NOT EXISTS PRIMKA_ZAGLAVLJE (
  pr_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  pr_sys_broj INT NULL,
  pr_broj VARCHAR(25) NULL,
  pr_dobavljac_id_fk INT NULL,
  pr_pcz_id_fk INT NULL,
  pr_datum DATETIME NULL,
  pr_datum_knjizenja DATETIME NULL,
  pr_datum_dospijeca DATETIME NULL,
  pr_osnovica DECIMAL(18,2) NULL,
  pr_pdv DECIMAL(18,2) NULL,
  pr_ukupno DECIMAL(18,2) NULL,
  pr_ukupno_marza DECIMAL(18,2) NULL,
  pr_napomena VARCHAR(50) NULL,
  pr_storno_sign VARCHAR(25) NULL,
  pr_storno_id_fk INT NULL,
  pr_zaduzenje_vpc DECIMAL(18,2) NULL,
  pr_zaduzenje_pdv DECIMAL(18,2) NULL,
  pr_zaduzenje_mpc DECIMAL(18,2) NULL,
  pr_zaduzenje_pov_naknada DECIMAL(18,2) NULL,
  pr_status BOOLEAN NULL,
  pr_proknjizeno BOOLEAN NULL
);
CREATE TABLE IF NOT EXISTS PRIMKA_STAVKE (
  ps_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ps_pr_id_fk INT NULL,
  ps_ar_id_fk INT NULL,
  ps_ar_kolicina DECIMAL(18,3) NULL,
  ps_ar_cijena_vpc_osn DECIMAL(18,2) NULL,
  ps_ar_rabat DECIMAL(9,2) NULL,
  ps_ar_cijena_vpc DECIMAL(18,2) NULL,
  ps_ar_pdv_id_fk INT NULL,
  ps_ar_cijena_mpc DECIMAL(18,2) NULL,
  ps_ar_zavisni_trosak_vpc DECIMAL(18,2) NULL,
  ps_tot_osnovica DECIMAL(18,2) NULL,
  ps_tot_pdv DECIMAL(18,2) NULL,
  ps_tot_ukupno DECIMAL(18,2) NULL,
  ps_old_vpc DECIMAL(18,2) NULL,
  ps_old_pdv_id_fk INT NULL,
  ps_old_mpc DECIMAL(18,2) NULL,
  ps_calc_marza_JMJ DECIMAL(18,2) NULL,
  ps_calc_marza_percent DECIMAL(9,2) NULL,
  ps_calc_marza_ukupno DECIMAL(18,2) NULL,
  ps_calc_vpc DECIMAL(18,2) NULL,
  ps_calc_pdv_id_fk INT NULL,
  ps_calc_mpc DECIMAL(18,2) NULL,
  ps_zaduzenje_vpc DECIMAL(18,2) NULL,
  ps_zaduzenje_pdv DECIMAL(18,2) NULL,
  ps_zaduzenje_mpc DECIMAL(18,2) NULL,
  ps_pov_naknada DECIMAL(18,2) NULL,
  ps_tot_pov_naknada DECIMAL(18,2) NULL,
  KEY IX_PRIMKA_STAVKE_primka (ps_pr_id_fk),
  KEY IX_PRIMKA_STAVKE_artikal (ps_ar_id_fk)
);
CREATE TABLE IF NOT EXISTS IZDATNICA_ZAGLAVLJE (
  iz_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  iz_broj INT NULL,
  iz_mo_id_fk INT NULL,
  iz_datum DATETIME NULL,
  iz_opis VARCHAR(50) NULL,
  iz_napomena VARCHAR(50) NULL,
  iz_tot_pros_nab_vpc DECIMAL(18,2) NULL,
  iz_tot_pov_naknada DECIMAL(18,2) NULL,
  iz_vpc DECIMAL(18,2) NULL,
  iz_pdv DECIMAL(18,2) NULL,
  iz_mpc DECIMAL(18,2) NULL,
  iz_proknjizeno BOOLEAN NULL
);
CREATE TABLE IF NOT EXISTS IZDATNICA_STAVKE (
  is_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  is_iz_id_fk INT NULL,
  is_ar_id_fk INT NULL,
  is_kolicina DECIMAL(18,3) NULL,
  is_pros_nab_vpc DECIMAL(18,2) NULL,
  is_vpc DECIMAL(18,2) NULL,
  is_pdv_id_fk INT NULL,
  is_mpc DECIMAL(18,2) NULL,
  is_tot_pros_nab_vpc DECIMAL(18,2) NULL,
  is_tot_osnovica DECIMAL(18,2) NULL,
  is_tot_pdv DECIMAL(18,2) NULL,
  is_tot_ukupno DECIMAL(18,2) NULL,
  is_pov_naknada DECIMAL(18,2) NULL,
  is_tot_pov_naknada DECIMAL(18,2) NULL,
  KEY IX_IZDATNICA_STAVKE_izdatnica (is_iz_id_fk),
  KEY IX_IZDATNICA_STAVKE_artikal (is_ar_id_fk)
);
CREATE TABLE IF NOT EXISTS INVENTURA_ZAGLAVLJE (
  iz_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  iz_broj INT NULL,
  iz_datetime DATETIME NULL,
  iz_napomena VARCHAR(100) NULL,
  iz_tot_pros_nab_vpc DECIMAL(18,2) NULL,
  iz_tot_pov_naknada DECIMAL(18,2) NULL,
  iz_vpc DECIMAL(18,2) NULL,
  iz_pdv DECIMAL(18,2) NULL,
  iz_mpc DECIMAL(18,2) NULL,
  iz_zat_tot_pros_nab_vpc DECIMAL(18,2) NULL,
  iz_zat_pov_naknada DECIMAL(18,2) NULL,
  iz_zat_vpc DECIMAL(18,2) NULL,
  iz_zat_pdv DECIMAL(18,2) NULL,
  iz_zat_mpc DECIMAL(18,2) NULL,
  iz_proknjizeno BOOLEAN NULL
);
CREATE TABLE IF NOT EXISTS INVENTURA_STAVKE (
  is_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  is_iz_id_fk INT NULL,
  is_ar_id_fk INT NULL,
  is_kol_blagajna DECIMAL(18,3) NULL,
  is_kol_zatecena DECIMAL(18,3) NULL,
  is_kol_razlika DECIMAL(18,3) NULL,
  is_pros_nab_vpc DECIMAL(18,2) NULL,
  is_vpc DECIMAL(18,2) NULL,
  is_pdv_id_fk INT NULL,
  is_mpc DECIMAL(18,2) NULL,
  is_tot_pros_nab_vpc DECIMAL(18,2) NULL,
  is_tot_osnovica DECIMAL(18,2) NULL,
  is_tot_pdv DECIMAL(18,2) NULL,
  is_tot_ukupno DECIMAL(18,2) NULL,
  is_pov_naknada DECIMAL(18,2) NULL,
  is_tot_pov_naknada DECIMAL(18,2) NULL,
  is_zat_tot_pros_nab_vpc DECIMAL(18,2) NULL,
  is_zat_osnovica DECIMAL(18,2) NULL,
  is_zat_pdv DECIMAL(18,2) NULL,
  is_zat_ukupno DECIMAL(18,2) NULL,
  is_zat_pov_naknada DECIMAL(18,2) NULL,
  KEY IX_INVENTURA_STAVKE_inventura (is_iz_id_fk),
  KEY IX_INVENTURA_STAVKE_artikal (is_ar_id_fk)
);
CREATE TABLE IF NOT EXISTS PROMJENA_CIJENE_ZAGLAVLJE (
  pcz_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  pcz_broj INT NULL,
  pcz_pr_id_fk INT NULL,
  pcz_nadnevak DATETIME NULL,
  pcz_description VARCHAR(50) NULL,
  pcz_zaduzenje_vpc DECIMAL(18,2) NULL,
  pcz_zaduzenje_pdv DECIMAL(18,2) NULL,
  pcz_zaduzenje_mpc DECIMAL(18,2) NULL,
  pcz_proknjizeno BOOLEAN NULL
);
CREATE TABLE IF NOT EXISTS PROMJENA_CIJENE_STAVKE (
  pcs_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  pcs_pcz_id_fk INT NULL,
  pcs_ar_id_fk INT NULL,
  pcs_ar_old_price_vpc DECIMAL(18,2) NULL,
  pcs_ar_old_pdv_id INT NULL,
  pcs_ar_old_price_mpc DECIMAL(18,2) NULL,
  pcs_ar_new_price_vpc DECIMAL(18,2) NULL,
  pcs_ar_new_pdv_id INT NULL,
  pcs_ar_new_price_mpc DECIMAL(18,2) NULL,
  pcs_ar_kolicina_skladiste DECIMAL(18,3) NULL,
  pcs_ar_zaduzenje_vpc DECIMAL(18,2) NULL,
  pcs_ar_zaduzenje_pdv DECIMAL(18,2) NULL,
  pcs_ar_zaduzenje_mpc DECIMAL(18,2) NULL,
  KEY IX_PROMJENA_CIJENE_STAVKE_zaglavlje (pcs_pcz_id_fk),
  KEY IX_PROMJENA_CIJENE_STAVKE_artikal (pcs_ar_id_fk)
);
CREATE TABLE IF NOT EXISTS NARUDZBENICA_ZAGLAVLJE (
  nz_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  nz_broj INT NULL,
  nz_nadnevak DATETIME NULL,
  nz_dj_id_fk INT NULL,
  nz_napomena VARCHAR(50) NULL,
  nz_flag BOOLEAN NULL,
  nz_proknjizeno BOOLEAN NULL
);
CREATE TABLE IF NOT EXISTS NARUDZBENICA_STAVKE (
  ns_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ns_nz_id_fk INT NULL,
  ns_artikal_id_fk INT NULL,
  ns_kolicina DECIMAL(18,3) NULL,
  KEY IX_NARUDZBENICA_STAVKE_narudzbenica (ns_nz_id_fk)
);
CREATE TABLE IF NOT EXISTS POCETNO_STANJE (
  ps_id_pk INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ps_ar_id_fk INT NULL,
  ps_pdv_id_fk INT NULL,
  ps_pov_naknada DECIMAL(18,2) NULL,
  ps_vpc_nabavna DECIMAL(18,2) NULL,
  ps_nabava_ukupno_pdv DECIMAL(18,2) NULL,
  ps_nabava_ukupno_vpc DECIMAL(18,2) NULL,
  ps_vpc DECIMAL(18,2) NULL,
  ps_mpc DECIMAL(18,2) NULL,
  ps_kolicina DECIMAL(18,3) NULL,
  ps_zaduzenje_vpc DECIMAL(18,2) NULL,
  ps_zaduzenje_pdv DECIMAL(18,2) NULL,
  ps_zaduzenje_mpc DECIMAL(18,2) NULL,
  ps_uk_pov_naknada DECIMAL(18,2) NULL,
  KEY IX_POCETNO_STANJE_artikal (ps_ar_id_fk)
);
GO
-- Stupci koje starije baze nemaju (na mjestu koje imaju u novoj bazi).
ALTER TABLE SYS_VERSION
  ADD COLUMN IF NOT EXISTS syvs_nr_1 INT NULL AFTER syvs_id_pk,
  ADD COLUMN IF NOT EXISTS syvs_nr_2 INT NULL AFTER syvs_nr_1,
  ADD COLUMN IF NOT EXISTS syvs_nr_3 INT NULL AFTER syvs_nr_2;
ALTER TABLE SYS_PRINTERI
  ADD COLUMN IF NOT EXISTS sypr_name VARCHAR(50) NULL AFTER sypr_id_pk,
  ADD COLUMN IF NOT EXISTS sypr_N INT NULL AFTER sypr_name,
  ADD COLUMN IF NOT EXISTS sypr_B1 INT NULL AFTER sypr_N,
  ADD COLUMN IF NOT EXISTS sypr_B2 INT NULL AFTER sypr_B1,
  ADD COLUMN IF NOT EXISTS sypr_cntr_text_normal VARCHAR(200) NULL AFTER sypr_B2,
  ADD COLUMN IF NOT EXISTS sypr_cntr_text_bold_1 VARCHAR(200) NULL AFTER sypr_cntr_text_normal,
  ADD COLUMN IF NOT EXISTS sypr_cntr_text_bold_2 VARCHAR(200) NULL AFTER sypr_cntr_text_bold_1,
  ADD COLUMN IF NOT EXISTS sypr_cntr_ladica VARCHAR(200) NULL AFTER sypr_cntr_text_bold_2,
  ADD COLUMN IF NOT EXISTS sypr_cntr_rezac VARCHAR(200) NULL AFTER sypr_cntr_ladica;
ALTER TABLE SYS_ARTIKAL_KATEGORIJA
  ADD COLUMN IF NOT EXISTS syak_name VARCHAR(30) NULL AFTER syak_id_pk;
ALTER TABLE SYS_JMJ
  ADD COLUMN IF NOT EXISTS sy_jmj_name VARCHAR(5) NULL AFTER sy_jmj_id_pk;
ALTER TABLE SYS_PLACANJA
  ADD COLUMN IF NOT EXISTS sypl_name_long VARCHAR(50) NULL AFTER sypl_id_pk,
  ADD COLUMN IF NOT EXISTS sypl_name_short VARCHAR(5) NULL AFTER sypl_name_long,
  ADD COLUMN IF NOT EXISTS sypl_sort INT NULL AFTER sypl_name_short;
ALTER TABLE SYS_ADMINISTRATOR
  ADD COLUMN IF NOT EXISTS adm_name VARCHAR(50) NULL AFTER adm_id_pk,
  ADD COLUMN IF NOT EXISTS adm_password INT NULL AFTER adm_name,
  ADD COLUMN IF NOT EXISTS adm_rf_id VARCHAR(25) NULL AFTER adm_password;
ALTER TABLE GRUPE_PDV
  ADD COLUMN IF NOT EXISTS gpdv_name VARCHAR(20) NULL AFTER gpdv_id_pk,
  ADD COLUMN IF NOT EXISTS gpdv_postotak DECIMAL(9,2) NULL AFTER gpdv_name,
  ADD COLUMN IF NOT EXISTS gpdv_text_porezne_obveze VARCHAR(150) NULL AFTER gpdv_postotak,
  ADD COLUMN IF NOT EXISTS gpdv_type INT NULL AFTER gpdv_text_porezne_obveze;
ALTER TABLE GRUPE_ARTIKALA
  ADD COLUMN IF NOT EXISTS ga_name VARCHAR(20) NULL AFTER ga_id_pk,
  ADD COLUMN IF NOT EXISTS ga_order_index INT NULL AFTER ga_name;
ALTER TABLE ARTIKLI
  ADD COLUMN IF NOT EXISTS ar_sifra VARCHAR(15) NULL AFTER ar_id_pk,
  ADD COLUMN IF NOT EXISTS ar_kpd_sifra VARCHAR(10) NULL AFTER ar_sifra,
  ADD COLUMN IF NOT EXISTS ar_barcode VARCHAR(30) NULL AFTER ar_kpd_sifra,
  ADD COLUMN IF NOT EXISTS ar_naziv VARCHAR(50) NULL AFTER ar_barcode,
  ADD COLUMN IF NOT EXISTS ar_jmj VARCHAR(5) NULL AFTER ar_naziv,
  ADD COLUMN IF NOT EXISTS ar_pdv_fk INT NULL AFTER ar_jmj,
  ADD COLUMN IF NOT EXISTS ar_cijena_vpc DECIMAL(18,2) NULL AFTER ar_pdv_fk,
  ADD COLUMN IF NOT EXISTS ar_cijena_mpc_1 DECIMAL(18,2) NULL AFTER ar_cijena_vpc,
  ADD COLUMN IF NOT EXISTS ar_cijena_mpc_2 DECIMAL(18,2) NULL AFTER ar_cijena_mpc_1,
  ADD COLUMN IF NOT EXISTS ar_cijena_mpc_3 DECIMAL(18,2) NULL AFTER ar_cijena_mpc_2,
  ADD COLUMN IF NOT EXISTS ar_min_kol DECIMAL(18,2) NULL AFTER ar_cijena_mpc_3,
  ADD COLUMN IF NOT EXISTS ar_grupa_fk INT NULL AFTER ar_min_kol,
  ADD COLUMN IF NOT EXISTS ar_povratna_naknada DECIMAL(18,2) NULL AFTER ar_grupa_fk,
  ADD COLUMN IF NOT EXISTS ar_description VARCHAR(300) NULL AFTER ar_povratna_naknada,
  ADD COLUMN IF NOT EXISTS ar_color_index INT NULL AFTER ar_description,
  ADD COLUMN IF NOT EXISTS ar_size_index INT NULL AFTER ar_color_index,
  ADD COLUMN IF NOT EXISTS ar_is_active BOOLEAN NULL AFTER ar_size_index,
  ADD COLUMN IF NOT EXISTS ar_kat_id_fk INT NULL AFTER ar_is_active,
  ADD COLUMN IF NOT EXISTS ar_kalo INT NULL AFTER ar_kat_id_fk;
ALTER TABLE ARTIKLI_BAR_KODOVI
  ADD COLUMN IF NOT EXISTS arbk_ar_id_fk VARCHAR(15) NULL AFTER arbk_id_pk,
  ADD COLUMN IF NOT EXISTS arbk_ar_barcode VARCHAR(30) NULL AFTER arbk_ar_id_fk;
ALTER TABLE DJELATNICI
  ADD COLUMN IF NOT EXISTS dj_name VARCHAR(30) NULL AFTER dj_id_pk,
  ADD COLUMN IF NOT EXISTS dj_oznaka VARCHAR(20) NULL AFTER dj_name,
  ADD COLUMN IF NOT EXISTS dj_sifra VARCHAR(10) NULL AFTER dj_oznaka,
  ADD COLUMN IF NOT EXISTS dj_barcode VARCHAR(30) NULL AFTER dj_sifra,
  ADD COLUMN IF NOT EXISTS dj_oib VARCHAR(20) NULL AFTER dj_barcode,
  ADD COLUMN IF NOT EXISTS dj_adresa VARCHAR(30) NULL AFTER dj_oib,
  ADD COLUMN IF NOT EXISTS dj_mjesto VARCHAR(30) NULL AFTER dj_adresa,
  ADD COLUMN IF NOT EXISTS dj_tel VARCHAR(15) NULL AFTER dj_mjesto,
  ADD COLUMN IF NOT EXISTS dj_mob VARCHAR(15) NULL AFTER dj_tel,
  ADD COLUMN IF NOT EXISTS dj_note VARCHAR(40) NULL AFTER dj_mob,
  ADD COLUMN IF NOT EXISTS dj_status VARCHAR(1) NULL AFTER dj_note,
  ADD COLUMN IF NOT EXISTS dj_active BOOLEAN NULL AFTER dj_status,
  ADD COLUMN IF NOT EXISTS dj_work_start DATETIME NULL AFTER dj_active,
  ADD COLUMN IF NOT EXISTS dj_work_end DATETIME NULL AFTER dj_work_start;
ALTER TABLE DOBAVLJACI
  ADD COLUMN IF NOT EXISTS do_name VARCHAR(50) NULL AFTER do_id_pk,
  ADD COLUMN IF NOT EXISTS do_adresa VARCHAR(50) NULL AFTER do_name,
  ADD COLUMN IF NOT EXISTS do_mjesto VARCHAR(50) NULL AFTER do_adresa,
  ADD COLUMN IF NOT EXISTS do_oib VARCHAR(25) NULL AFTER do_mjesto,
  ADD COLUMN IF NOT EXISTS do_maticni_broj VARCHAR(25) NULL AFTER do_oib,
  ADD COLUMN IF NOT EXISTS do_ziro_racun VARCHAR(25) NULL AFTER do_maticni_broj,
  ADD COLUMN IF NOT EXISTS do_tel VARCHAR(15) NULL AFTER do_ziro_racun,
  ADD COLUMN IF NOT EXISTS do_fax VARCHAR(15) NULL AFTER do_tel,
  ADD COLUMN IF NOT EXISTS do_kontakt_osoba VARCHAR(25) NULL AFTER do_fax,
  ADD COLUMN IF NOT EXISTS do_kontakt_osoba_mob VARCHAR(15) NULL AFTER do_kontakt_osoba,
  ADD COLUMN IF NOT EXISTS do_biljeska VARCHAR(40) NULL AFTER do_kontakt_osoba_mob;
ALTER TABLE TVRTKE
  ADD COLUMN IF NOT EXISTS tv_sifra VARCHAR(30) NULL AFTER tv_id_pk,
  ADD COLUMN IF NOT EXISTS tv_ime VARCHAR(100) NULL AFTER tv_sifra,
  ADD COLUMN IF NOT EXISTS tv_adresa VARCHAR(50) NULL AFTER tv_ime,
  ADD COLUMN IF NOT EXISTS tv_adresa_broj VARCHAR(10) NULL AFTER tv_adresa,
  ADD COLUMN IF NOT EXISTS tv_mjesto VARCHAR(50) NULL AFTER tv_adresa_broj,
  ADD COLUMN IF NOT EXISTS tv_mjesto_postanski_broj VARCHAR(10) NULL AFTER tv_mjesto,
  ADD COLUMN IF NOT EXISTS tv_state VARCHAR(50) NULL AFTER tv_mjesto_postanski_broj,
  ADD COLUMN IF NOT EXISTS tv_oib VARCHAR(25) NULL AFTER tv_state,
  ADD COLUMN IF NOT EXISTS tv_porezni_broj VARCHAR(50) NULL AFTER tv_oib,
  ADD COLUMN IF NOT EXISTS tv_maticni_broj VARCHAR(25) NULL AFTER tv_porezni_broj,
  ADD COLUMN IF NOT EXISTS tv_iban VARCHAR(30) NULL AFTER tv_maticni_broj,
  ADD COLUMN IF NOT EXISTS tv_tel VARCHAR(15) NULL AFTER tv_iban,
  ADD COLUMN IF NOT EXISTS tv_email VARCHAR(50) NULL AFTER tv_tel,
  ADD COLUMN IF NOT EXISTS tv_kontakt_osoba VARCHAR(20) NULL AFTER tv_email,
  ADD COLUMN IF NOT EXISTS tv_note VARCHAR(40) NULL AFTER tv_kontakt_osoba,
  ADD COLUMN IF NOT EXISTS tv_odgoda_placanja INT NULL AFTER tv_note,
  ADD COLUMN IF NOT EXISTS tv_stop_tvrtka BOOLEAN NULL AFTER tv_odgoda_placanja;
ALTER TABLE NARUCITELJI
  ADD COLUMN IF NOT EXISTS na_ime VARCHAR(100) NULL AFTER na_id_pk,
  ADD COLUMN IF NOT EXISTS na_tvrtka_fk INT NULL AFTER na_ime,
  ADD COLUMN IF NOT EXISTS na_djelatno_mjesto VARCHAR(20) NULL AFTER na_tvrtka_fk,
  ADD COLUMN IF NOT EXISTS na_kucna_adresa VARCHAR(25) NULL AFTER na_djelatno_mjesto,
  ADD COLUMN IF NOT EXISTS na_adresa_broj VARCHAR(10) NULL AFTER na_kucna_adresa,
  ADD COLUMN IF NOT EXISTS na_mjesto VARCHAR(25) NULL AFTER na_adresa_broj,
  ADD COLUMN IF NOT EXISTS na_mjesto_postanski_broj VARCHAR(10) NULL AFTER na_mjesto,
  ADD COLUMN IF NOT EXISTS na_state VARCHAR(50) NULL AFTER na_mjesto_postanski_broj,
  ADD COLUMN IF NOT EXISTS na_oib VARCHAR(15) NULL AFTER na_state,
  ADD COLUMN IF NOT EXISTS na_porezni_broj VARCHAR(50) NULL AFTER na_oib,
  ADD COLUMN IF NOT EXISTS na_tel VARCHAR(15) NULL AFTER na_porezni_broj,
  ADD COLUMN IF NOT EXISTS na_tel_u_tvrtci VARCHAR(15) NULL AFTER na_tel,
  ADD COLUMN IF NOT EXISTS na_mob VARCHAR(15) NULL AFTER na_tel_u_tvrtci,
  ADD COLUMN IF NOT EXISTS na_biljeska VARCHAR(40) NULL AFTER na_mob;
ALTER TABLE MJESTA_OTPREME
  ADD COLUMN IF NOT EXISTS mo_oznaka VARCHAR(20) NULL AFTER mo_id_pk,
  ADD COLUMN IF NOT EXISTS mo_note VARCHAR(20) NULL AFTER mo_oznaka;
ALTER TABLE NACINI_PLACANJA
  ADD COLUMN IF NOT EXISTS np_name VARCHAR(20) NULL AFTER np_id_pk,
  ADD COLUMN IF NOT EXISTS np_category_fk INT NULL AFTER np_name,
  ADD COLUMN IF NOT EXISTS np_index INT NULL AFTER np_category_fk,
  ADD COLUMN IF NOT EXISTS np_sort INT NULL AFTER np_index,
  ADD COLUMN IF NOT EXISTS np_kar_provizija DECIMAL(9,2) NULL AFTER np_sort,
  ADD COLUMN IF NOT EXISTS np_active BOOLEAN NULL AFTER np_kar_provizija;
ALTER TABLE KASE
  ADD COLUMN IF NOT EXISTS ks_name VARCHAR(20) NULL AFTER ks_id_pk,
  ADD COLUMN IF NOT EXISTS ks_description VARCHAR(50) NULL AFTER ks_name;
ALTER TABLE GRUPE_TOUCH_SCREEN
  ADD COLUMN IF NOT EXISTS gt_name VARCHAR(30) NULL AFTER gt_id_pk,
  ADD COLUMN IF NOT EXISTS gt_order_index INT NULL AFTER gt_name,
  ADD COLUMN IF NOT EXISTS gt_color_index INT NULL AFTER gt_order_index,
  ADD COLUMN IF NOT EXISTS gt_active BOOLEAN NULL AFTER gt_color_index;
ALTER TABLE GRUPE_TOUCH_SCREEN_ARTIKLI
  ADD COLUMN IF NOT EXISTS gt_ar_order INT NULL AFTER ar_id_fk;
ALTER TABLE RACUN_ZAGLAVLJE
  ADD COLUMN IF NOT EXISTS rz_broj INT NULL AFTER rz_id_pk,
  ADD COLUMN IF NOT EXISTS rz_sufix VARCHAR(50) NULL AFTER rz_broj,
  ADD COLUMN IF NOT EXISTS rz_broj_full VARCHAR(50) NULL AFTER rz_sufix,
  ADD COLUMN IF NOT EXISTS rz_vrijeme DATETIME NULL AFTER rz_broj_full,
  ADD COLUMN IF NOT EXISTS rz_dan DATETIME NULL AFTER rz_vrijeme,
  ADD COLUMN IF NOT EXISTS rz_nadnevak_isporuke DATETIME NULL AFTER rz_dan,
  ADD COLUMN IF NOT EXISTS rz_datum_dospijeca DATETIME NULL AFTER rz_nadnevak_isporuke,
  ADD COLUMN IF NOT EXISTS rz_kasa_id_fk INT NULL AFTER rz_datum_dospijeca,
  ADD COLUMN IF NOT EXISTS rz_djelatnik_id_fk INT NULL AFTER rz_kasa_id_fk,
  ADD COLUMN IF NOT EXISTS rz_tvrtka_id_fk INT NULL AFTER rz_djelatnik_id_fk,
  ADD COLUMN IF NOT EXISTS rz_narucitelj_id_fk INT NULL AFTER rz_tvrtka_id_fk,
  ADD COLUMN IF NOT EXISTS rz_placanje_id_fk INT NULL AFTER rz_narucitelj_id_fk,
  ADD COLUMN IF NOT EXISTS rz_pl_1_id_fk INT NULL AFTER rz_placanje_id_fk,
  ADD COLUMN IF NOT EXISTS rz_pl_2_id_fk INT NULL AFTER rz_pl_1_id_fk,
  ADD COLUMN IF NOT EXISTS rz_pl_3_id_fk INT NULL AFTER rz_pl_2_id_fk,
  ADD COLUMN IF NOT EXISTS rz_pl_1_iznos DECIMAL(18,2) NULL AFTER rz_pl_3_id_fk,
  ADD COLUMN IF NOT EXISTS rz_pl_2_iznos DECIMAL(18,2) NULL AFTER rz_pl_1_iznos,
  ADD COLUMN IF NOT EXISTS rz_pl_3_iznos DECIMAL(18,2) NULL AFTER rz_pl_2_iznos,
  ADD COLUMN IF NOT EXISTS rz_pdv DECIMAL(18,2) NULL AFTER rz_pl_3_iznos,
  ADD COLUMN IF NOT EXISTS rz_iznos_bez_popusta DECIMAL(18,2) NULL AFTER rz_pdv,
  ADD COLUMN IF NOT EXISTS rz_popust DECIMAL(18,2) NULL AFTER rz_iznos_bez_popusta,
  ADD COLUMN IF NOT EXISTS rz_iznos DECIMAL(18,2) NULL AFTER rz_popust,
  ADD COLUMN IF NOT EXISTS rz_tot_pov_naknada DECIMAL(18,2) NULL AFTER rz_iznos,
  ADD COLUMN IF NOT EXISTS rz_napomena VARCHAR(300) NULL AFTER rz_tot_pov_naknada,
  ADD COLUMN IF NOT EXISTS rz_sustav_pdva BOOLEAN NULL AFTER rz_napomena,
  ADD COLUMN IF NOT EXISTS rz_fis_type INT NULL AFTER rz_sustav_pdva,
  ADD COLUMN IF NOT EXISTS rz_fis_vrijeme_slanja DATETIME NULL AFTER rz_fis_type,
  ADD COLUMN IF NOT EXISTS rz_fis_vrijeme_obrade DATETIME NULL AFTER rz_fis_vrijeme_slanja,
  ADD COLUMN IF NOT EXISTS rz_fis_uuid VARCHAR(50) NULL AFTER rz_fis_vrijeme_obrade,
  ADD COLUMN IF NOT EXISTS rz_fis_zastitni_kod VARCHAR(50) NULL AFTER rz_fis_uuid,
  ADD COLUMN IF NOT EXISTS rz_fis_jir VARCHAR(50) NULL AFTER rz_fis_zastitni_kod,
  ADD COLUMN IF NOT EXISTS rz_fis_paragon_broj VARCHAR(50) NULL AFTER rz_fis_jir,
  ADD COLUMN IF NOT EXISTS rz_fis_ozn_pos_pros VARCHAR(50) NULL AFTER rz_fis_paragon_broj,
  ADD COLUMN IF NOT EXISTS rz_fis_ozn_nap_uredaja VARCHAR(50) NULL AFTER rz_fis_ozn_pos_pros,
  ADD COLUMN IF NOT EXISTS rz_fis_naknadna_dostava BOOLEAN NULL AFTER rz_fis_ozn_nap_uredaja,
  ADD COLUMN IF NOT EXISTS rz_fis_storno_sign VARCHAR(1) NULL AFTER rz_fis_naknadna_dostava,
  ADD COLUMN IF NOT EXISTS rz_fis_racun_source_id INT NULL AFTER rz_fis_storno_sign,
  ADD COLUMN IF NOT EXISTS rz_fis_np VARCHAR(1) NULL AFTER rz_fis_racun_source_id,
  ADD COLUMN IF NOT EXISTS rz_fis_nap_uuid VARCHAR(50) NULL AFTER rz_fis_np,
  ADD COLUMN IF NOT EXISTS rz_fis_nap_vrijeme_slanja DATETIME NULL AFTER rz_fis_nap_uuid,
  ADD COLUMN IF NOT EXISTS rz_fis_nap_vrijeme_obrade DATETIME NULL AFTER rz_fis_nap_vrijeme_slanja,
  ADD COLUMN IF NOT EXISTS rz_fis_nap_iznos DECIMAL(18,2) NULL AFTER rz_fis_nap_vrijeme_obrade,
  ADD COLUMN IF NOT EXISTS rz_fis_nap_pl_id_fk INT NULL AFTER rz_fis_nap_iznos,
  ADD COLUMN IF NOT EXISTS rz_fis_nap_np VARCHAR(1) NULL AFTER rz_fis_nap_pl_id_fk,
  ADD COLUMN IF NOT EXISTS rz_fis_nap_fiskalizirano BOOLEAN NULL AFTER rz_fis_nap_np,
  ADD COLUMN IF NOT EXISTS rz_fis_nap_naknadna_dostava BOOLEAN NULL AFTER rz_fis_nap_fiskalizirano,
  ADD COLUMN IF NOT EXISTS rz_fis2_id VARCHAR(12) NULL AFTER rz_fis_nap_naknadna_dostava,
  ADD COLUMN IF NOT EXISTS rz_fis2_posrednik VARCHAR(15) NULL AFTER rz_fis2_id,
  ADD COLUMN IF NOT EXISTS rz_fis2_br_narudzbenice VARCHAR(30) NULL AFTER rz_fis2_posrednik;
ALTER TABLE RACUN_STAVKE
  ADD COLUMN IF NOT EXISTS rs_racun_id_fk INT NULL AFTER rs_id_pk,
  ADD COLUMN IF NOT EXISTS rs_artikal_id_fk INT NULL AFTER rs_racun_id_fk,
  ADD COLUMN IF NOT EXISTS rs_cijena_bez_popusta DECIMAL(18,2) NULL AFTER rs_artikal_id_fk,
  ADD COLUMN IF NOT EXISTS rs_cijena DECIMAL(18,2) NULL AFTER rs_cijena_bez_popusta,
  ADD COLUMN IF NOT EXISTS rs_kolicina DECIMAL(18,3) NULL AFTER rs_cijena,
  ADD COLUMN IF NOT EXISTS rs_iznos_bez_popusta DECIMAL(18,2) NULL AFTER rs_kolicina,
  ADD COLUMN IF NOT EXISTS rs_iznos DECIMAL(18,2) NULL AFTER rs_iznos_bez_popusta,
  ADD COLUMN IF NOT EXISTS rs_pdv DECIMAL(18,2) NULL AFTER rs_iznos,
  ADD COLUMN IF NOT EXISTS rs_gpdv_id_fk INT NULL AFTER rs_pdv,
  ADD COLUMN IF NOT EXISTS rs_description VARCHAR(300) NULL AFTER rs_gpdv_id_fk,
  ADD COLUMN IF NOT EXISTS rs_popust DECIMAL(9,2) NULL AFTER rs_description,
  ADD COLUMN IF NOT EXISTS rs_pov_naknada DECIMAL(18,2) NULL AFTER rs_popust,
  ADD COLUMN IF NOT EXISTS rs_tot_pov_naknada DECIMAL(18,2) NULL AFTER rs_pov_naknada,
  ADD COLUMN IF NOT EXISTS rs_gpnp_id_fk INT NULL AFTER rs_tot_pov_naknada,
  ADD COLUMN IF NOT EXISTS rs_pnp DECIMAL(18,2) NULL AFTER rs_gpnp_id_fk;
ALTER TABLE M2PAY_TRANSAKCIJE
  ADD COLUMN IF NOT EXISTS m2pay_rz_id_fk INT NULL AFTER m2pay_id_pk,
  ADD COLUMN IF NOT EXISTS m2pay_vrijeme DATETIME NULL AFTER m2pay_rz_id_fk,
  ADD COLUMN IF NOT EXISTS m2pay_Var_transactionResultId VARCHAR(30) NULL AFTER m2pay_vrijeme,
  ADD COLUMN IF NOT EXISTS m2pay_Var_RESULT_transactionID VARCHAR(40) NULL AFTER m2pay_Var_transactionResultId,
  ADD COLUMN IF NOT EXISTS m2pay_Var_RESULT_FinStatus VARCHAR(20) NULL AFTER m2pay_Var_RESULT_transactionID,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_merchantName VARCHAR(50) NULL AFTER m2pay_Var_RESULT_FinStatus,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_merchantAddress VARCHAR(50) NULL AFTER m2pay_Var_PRINT_merchantName,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_Time DATETIME NULL AFTER m2pay_Var_PRINT_merchantAddress,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_STATUS VARCHAR(20) NULL AFTER m2pay_Var_PRINT_Time,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_Transaction_Type VARCHAR(20) NULL AFTER m2pay_Var_PRINT_STATUS,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_Iznos DECIMAL(18,2) NULL AFTER m2pay_Var_PRINT_Transaction_Type,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_Tip DECIMAL(18,2) NULL AFTER m2pay_Var_PRINT_Iznos,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_Ukupno DECIMAL(18,2) NULL AFTER m2pay_Var_PRINT_Tip,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_ID_Terminala VARCHAR(20) NULL AFTER m2pay_Var_PRINT_Ukupno,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_ID_Trgovca VARCHAR(20) NULL AFTER m2pay_Var_PRINT_ID_Terminala,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_ID_KARTICA_Name VARCHAR(20) NULL AFTER m2pay_Var_PRINT_ID_Trgovca,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_ID_KARTICA_ID VARCHAR(20) NULL AFTER m2pay_Var_PRINT_ID_KARTICA_Name,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_Nacin_Unosa VARCHAR(20) NULL AFTER m2pay_Var_PRINT_ID_KARTICA_ID,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_Provjere VARCHAR(20) NULL AFTER m2pay_Var_PRINT_Nacin_Unosa,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_Vrsta_Kartice VARCHAR(20) NULL AFTER m2pay_Var_PRINT_Provjere,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_Broj_Odobrenja VARCHAR(20) NULL AFTER m2pay_Var_PRINT_Vrsta_Kartice,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_GUID VARCHAR(50) NULL AFTER m2pay_Var_PRINT_Broj_Odobrenja,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_GUID_STORNO_PRODAJE VARCHAR(50) NULL AFTER m2pay_Var_PRINT_GUID,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_RRN VARCHAR(20) NULL AFTER m2pay_Var_PRINT_GUID_STORNO_PRODAJE,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_AID VARCHAR(20) NULL AFTER m2pay_Var_PRINT_RRN,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_TVR VARCHAR(20) NULL AFTER m2pay_Var_PRINT_AID,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_IAD VARCHAR(50) NULL AFTER m2pay_Var_PRINT_TVR,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_TSI VARCHAR(20) NULL AFTER m2pay_Var_PRINT_IAD,
  ADD COLUMN IF NOT EXISTS m2pay_Var_PRINT_ARC VARCHAR(20) NULL AFTER m2pay_Var_PRINT_TSI;
ALTER TABLE DNEVNI_POLOG
  ADD COLUMN IF NOT EXISTS dp_vrijeme DATETIME NULL AFTER dp_id_pk,
  ADD COLUMN IF NOT EXISTS dp_iznos DECIMAL(18,2) NULL AFTER dp_vrijeme;
ALTER TABLE ACTIVITY_LOG
  ADD COLUMN IF NOT EXISTS ac_time DATETIME NULL AFTER ac_id_pk,
  ADD COLUMN IF NOT EXISTS ac_korisnik VARCHAR(50) NULL AFTER ac_time,
  ADD COLUMN IF NOT EXISTS ac_action VARCHAR(50) NULL AFTER ac_korisnik,
  ADD COLUMN IF NOT EXISTS ac_description VARCHAR(100) NULL AFTER ac_action;
ALTER TABLE START_LOG
  ADD COLUMN IF NOT EXISTS sp_nadnevak DATETIME NULL AFTER sp_id_pk,
  ADD COLUMN IF NOT EXISTS sp_start DATETIME NULL AFTER sp_nadnevak,
  ADD COLUMN IF NOT EXISTS sp_ks_id_fk INT NULL AFTER sp_start;
ALTER TABLE PONUDA_ZAGLAVLJE
  ADD COLUMN IF NOT EXISTS pnz_broj INT NULL AFTER pnz_id_pk,
  ADD COLUMN IF NOT EXISTS pnz_nadnevak DATETIME NULL AFTER pnz_broj,
  ADD COLUMN IF NOT EXISTS pnz_dj_id_fk INT NULL AFTER pnz_nadnevak,
  ADD COLUMN IF NOT EXISTS pnz_tv_id_fk INT NULL AFTER pnz_dj_id_fk,
  ADD COLUMN IF NOT EXISTS pnz_na_id_fk INT NULL AFTER pnz_tv_id_fk,
  ADD COLUMN IF NOT EXISTS pnz_napomena VARCHAR(200) NULL AFTER pnz_na_id_fk,
  ADD COLUMN IF NOT EXISTS pnz_status BOOLEAN NULL AFTER pnz_napomena;
ALTER TABLE PONUDA_STAVKE
  ADD COLUMN IF NOT EXISTS pns_ponuda_id_fk INT NULL AFTER pns_id_pk,
  ADD COLUMN IF NOT EXISTS pns_artikal_id_fk INT NULL AFTER pns_ponuda_id_fk,
  ADD COLUMN IF NOT EXISTS pns_cijena_bez_popusta DECIMAL(18,2) NULL AFTER pns_artikal_id_fk,
  ADD COLUMN IF NOT EXISTS pns_cijena DECIMAL(18,2) NULL AFTER pns_cijena_bez_popusta,
  ADD COLUMN IF NOT EXISTS pns_kolicina DECIMAL(18,3) NULL AFTER pns_cijena,
  ADD COLUMN IF NOT EXISTS pns_iznos_bez_popusta DECIMAL(18,2) NULL AFTER pns_kolicina,
  ADD COLUMN IF NOT EXISTS pns_iznos DECIMAL(18,2) NULL AFTER pns_iznos_bez_popusta,
  ADD COLUMN IF NOT EXISTS pns_pdv DECIMAL(18,2) NULL AFTER pns_iznos,
  ADD COLUMN IF NOT EXISTS pns_gpdv_id_fk INT NULL AFTER pns_pdv,
  ADD COLUMN IF NOT EXISTS pns_napomena VARCHAR(300) NULL AFTER pns_gpdv_id_fk,
  ADD COLUMN IF NOT EXISTS pns_popust DECIMAL(9,2) NULL AFTER pns_napomena,
  ADD COLUMN IF NOT EXISTS pns_pov_nak DECIMAL(18,2) NULL AFTER pns_popust,
  ADD COLUMN IF NOT EXISTS pns_tot_pov_nak DECIMAL(18,2) NULL AFTER pns_pov_nak;
ALTER TABLE PRIMKA_ZAGLAVLJE
  ADD COLUMN IF NOT EXISTS pr_sys_broj INT NULL AFTER pr_id_pk,
  ADD COLUMN IF NOT EXISTS pr_broj VARCHAR(25) NULL AFTER pr_sys_broj,
  ADD COLUMN IF NOT EXISTS pr_dobavljac_id_fk INT NULL AFTER pr_broj,
  ADD COLUMN IF NOT EXISTS pr_pcz_id_fk INT NULL AFTER pr_dobavljac_id_fk,
  ADD COLUMN IF NOT EXISTS pr_datum DATETIME NULL AFTER pr_pcz_id_fk,
  ADD COLUMN IF NOT EXISTS pr_datum_knjizenja DATETIME NULL AFTER pr_datum,
  ADD COLUMN IF NOT EXISTS pr_datum_dospijeca DATETIME NULL AFTER pr_datum_knjizenja,
  ADD COLUMN IF NOT EXISTS pr_osnovica DECIMAL(18,2) NULL AFTER pr_datum_dospijeca,
  ADD COLUMN IF NOT EXISTS pr_pdv DECIMAL(18,2) NULL AFTER pr_osnovica,
  ADD COLUMN IF NOT EXISTS pr_ukupno DECIMAL(18,2) NULL AFTER pr_pdv,
  ADD COLUMN IF NOT EXISTS pr_ukupno_marza DECIMAL(18,2) NULL AFTER pr_ukupno,
  ADD COLUMN IF NOT EXISTS pr_napomena VARCHAR(50) NULL AFTER pr_ukupno_marza,
  ADD COLUMN IF NOT EXISTS pr_storno_sign VARCHAR(25) NULL AFTER pr_napomena,
  ADD COLUMN IF NOT EXISTS pr_storno_id_fk INT NULL AFTER pr_storno_sign,
  ADD COLUMN IF NOT EXISTS pr_zaduzenje_vpc DECIMAL(18,2) NULL AFTER pr_storno_id_fk,
  ADD COLUMN IF NOT EXISTS pr_zaduzenje_pdv DECIMAL(18,2) NULL AFTER pr_zaduzenje_vpc,
  ADD COLUMN IF NOT EXISTS pr_zaduzenje_mpc DECIMAL(18,2) NULL AFTER pr_zaduzenje_pdv,
  ADD COLUMN IF NOT EXISTS pr_zaduzenje_pov_naknada DECIMAL(18,2) NULL AFTER pr_zaduzenje_mpc,
  ADD COLUMN IF NOT EXISTS pr_status BOOLEAN NULL AFTER pr_zaduzenje_pov_naknada,
  ADD COLUMN IF NOT EXISTS pr_proknjizeno BOOLEAN NULL AFTER pr_status;
ALTER TABLE PRIMKA_STAVKE
  ADD COLUMN IF NOT EXISTS ps_pr_id_fk INT NULL AFTER ps_id_pk,
  ADD COLUMN IF NOT EXISTS ps_ar_id_fk INT NULL AFTER ps_pr_id_fk,
  ADD COLUMN IF NOT EXISTS ps_ar_kolicina DECIMAL(18,3) NULL AFTER ps_ar_id_fk,
  ADD COLUMN IF NOT EXISTS ps_ar_cijena_vpc_osn DECIMAL(18,2) NULL AFTER ps_ar_kolicina,
  ADD COLUMN IF NOT EXISTS ps_ar_rabat DECIMAL(9,2) NULL AFTER ps_ar_cijena_vpc_osn,
  ADD COLUMN IF NOT EXISTS ps_ar_cijena_vpc DECIMAL(18,2) NULL AFTER ps_ar_rabat,
  ADD COLUMN IF NOT EXISTS ps_ar_pdv_id_fk INT NULL AFTER ps_ar_cijena_vpc,
  ADD COLUMN IF NOT EXISTS ps_ar_cijena_mpc DECIMAL(18,2) NULL AFTER ps_ar_pdv_id_fk,
  ADD COLUMN IF NOT EXISTS ps_ar_zavisni_trosak_vpc DECIMAL(18,2) NULL AFTER ps_ar_cijena_mpc,
  ADD COLUMN IF NOT EXISTS ps_tot_osnovica DECIMAL(18,2) NULL AFTER ps_ar_zavisni_trosak_vpc,
  ADD COLUMN IF NOT EXISTS ps_tot_pdv DECIMAL(18,2) NULL AFTER ps_tot_osnovica,
  ADD COLUMN IF NOT EXISTS ps_tot_ukupno DECIMAL(18,2) NULL AFTER ps_tot_pdv,
  ADD COLUMN IF NOT EXISTS ps_old_vpc DECIMAL(18,2) NULL AFTER ps_tot_ukupno,
  ADD COLUMN IF NOT EXISTS ps_old_pdv_id_fk INT NULL AFTER ps_old_vpc,
  ADD COLUMN IF NOT EXISTS ps_old_mpc DECIMAL(18,2) NULL AFTER ps_old_pdv_id_fk,
  ADD COLUMN IF NOT EXISTS ps_calc_marza_JMJ DECIMAL(18,2) NULL AFTER ps_old_mpc,
  ADD COLUMN IF NOT EXISTS ps_calc_marza_percent DECIMAL(9,2) NULL AFTER ps_calc_marza_JMJ,
  ADD COLUMN IF NOT EXISTS ps_calc_marza_ukupno DECIMAL(18,2) NULL AFTER ps_calc_marza_percent,
  ADD COLUMN IF NOT EXISTS ps_calc_vpc DECIMAL(18,2) NULL AFTER ps_calc_marza_ukupno,
  ADD COLUMN IF NOT EXISTS ps_calc_pdv_id_fk INT NULL AFTER ps_calc_vpc,
  ADD COLUMN IF NOT EXISTS ps_calc_mpc DECIMAL(18,2) NULL AFTER ps_calc_pdv_id_fk,
  ADD COLUMN IF NOT EXISTS ps_zaduzenje_vpc DECIMAL(18,2) NULL AFTER ps_calc_mpc,
  ADD COLUMN IF NOT EXISTS ps_zaduzenje_pdv DECIMAL(18,2) NULL AFTER ps_zaduzenje_vpc,
  ADD COLUMN IF NOT EXISTS ps_zaduzenje_mpc DECIMAL(18,2) NULL AFTER ps_zaduzenje_pdv,
  ADD COLUMN IF NOT EXISTS ps_pov_naknada DECIMAL(18,2) NULL AFTER ps_zaduzenje_mpc,
  ADD COLUMN IF NOT EXISTS ps_tot_pov_naknada DECIMAL(18,2) NULL AFTER ps_pov_naknada;
ALTER TABLE IZDATNICA_ZAGLAVLJE
  ADD COLUMN IF NOT EXISTS iz_broj INT NULL AFTER iz_id_pk,
  ADD COLUMN IF NOT EXISTS iz_mo_id_fk INT NULL AFTER iz_broj,
  ADD COLUMN IF NOT EXISTS iz_datum DATETIME NULL AFTER iz_mo_id_fk,
  ADD COLUMN IF NOT EXISTS iz_opis VARCHAR(50) NULL AFTER iz_datum,
  ADD COLUMN IF NOT EXISTS iz_napomena VARCHAR(50) NULL AFTER iz_opis,
  ADD COLUMN IF NOT EXISTS iz_tot_pros_nab_vpc DECIMAL(18,2) NULL AFTER iz_napomena,
  ADD COLUMN IF NOT EXISTS iz_tot_pov_naknada DECIMAL(18,2) NULL AFTER iz_tot_pros_nab_vpc,
  ADD COLUMN IF NOT EXISTS iz_vpc DECIMAL(18,2) NULL AFTER iz_tot_pov_naknada,
  ADD COLUMN IF NOT EXISTS iz_pdv DECIMAL(18,2) NULL AFTER iz_vpc,
  ADD COLUMN IF NOT EXISTS iz_mpc DECIMAL(18,2) NULL AFTER iz_pdv,
  ADD COLUMN IF NOT EXISTS iz_proknjizeno BOOLEAN NULL AFTER iz_mpc;
ALTER TABLE IZDATNICA_STAVKE
  ADD COLUMN IF NOT EXISTS is_iz_id_fk INT NULL AFTER is_id_pk,
  ADD COLUMN IF NOT EXISTS is_ar_id_fk INT NULL AFTER is_iz_id_fk,
  ADD COLUMN IF NOT EXISTS is_kolicina DECIMAL(18,3) NULL AFTER is_ar_id_fk,
  ADD COLUMN IF NOT EXISTS is_pros_nab_vpc DECIMAL(18,2) NULL AFTER is_kolicina,
  ADD COLUMN IF NOT EXISTS is_vpc DECIMAL(18,2) NULL AFTER is_pros_nab_vpc,
  ADD COLUMN IF NOT EXISTS is_pdv_id_fk INT NULL AFTER is_vpc,
  ADD COLUMN IF NOT EXISTS is_mpc DECIMAL(18,2) NULL AFTER is_pdv_id_fk,
  ADD COLUMN IF NOT EXISTS is_tot_pros_nab_vpc DECIMAL(18,2) NULL AFTER is_mpc,
  ADD COLUMN IF NOT EXISTS is_tot_osnovica DECIMAL(18,2) NULL AFTER is_tot_pros_nab_vpc,
  ADD COLUMN IF NOT EXISTS is_tot_pdv DECIMAL(18,2) NULL AFTER is_tot_osnovica,
  ADD COLUMN IF NOT EXISTS is_tot_ukupno DECIMAL(18,2) NULL AFTER is_tot_pdv,
  ADD COLUMN IF NOT EXISTS is_pov_naknada DECIMAL(18,2) NULL AFTER is_tot_ukupno,
  ADD COLUMN IF NOT EXISTS is_tot_pov_naknada DECIMAL(18,2) NULL AFTER is_pov_naknada;
ALTER TABLE INVENTURA_ZAGLAVLJE
  ADD COLUMN IF NOT EXISTS iz_broj INT NULL AFTER iz_id_pk,
  ADD COLUMN IF NOT EXISTS iz_datetime DATETIME NULL AFTER iz_broj,
  ADD COLUMN IF NOT EXISTS iz_napomena VARCHAR(100) NULL AFTER iz_datetime,
  ADD COLUMN IF NOT EXISTS iz_tot_pros_nab_vpc DECIMAL(18,2) NULL AFTER iz_napomena,
  ADD COLUMN IF NOT EXISTS iz_tot_pov_naknada DECIMAL(18,2) NULL AFTER iz_tot_pros_nab_vpc,
  ADD COLUMN IF NOT EXISTS iz_vpc DECIMAL(18,2) NULL AFTER iz_tot_pov_naknada,
  ADD COLUMN IF NOT EXISTS iz_pdv DECIMAL(18,2) NULL AFTER iz_vpc,
  ADD COLUMN IF NOT EXISTS iz_mpc DECIMAL(18,2) NULL AFTER iz_pdv,
  ADD COLUMN IF NOT EXISTS iz_zat_tot_pros_nab_vpc DECIMAL(18,2) NULL AFTER iz_mpc,
  ADD COLUMN IF NOT EXISTS iz_zat_pov_naknada DECIMAL(18,2) NULL AFTER iz_zat_tot_pros_nab_vpc,
  ADD COLUMN IF NOT EXISTS iz_zat_vpc DECIMAL(18,2) NULL AFTER iz_zat_pov_naknada,
  ADD COLUMN IF NOT EXISTS iz_zat_pdv DECIMAL(18,2) NULL AFTER iz_zat_vpc,
  ADD COLUMN IF NOT EXISTS iz_zat_mpc DECIMAL(18,2) NULL AFTER iz_zat_pdv,
  ADD COLUMN IF NOT EXISTS iz_proknjizeno BOOLEAN NULL AFTER iz_zat_mpc;
ALTER TABLE INVENTURA_STAVKE
  ADD COLUMN IF NOT EXISTS is_iz_id_fk INT NULL AFTER is_id_pk,
  ADD COLUMN IF NOT EXISTS is_ar_id_fk INT NULL AFTER is_iz_id_fk,
  ADD COLUMN IF NOT EXISTS is_kol_blagajna DECIMAL(18,3) NULL AFTER is_ar_id_fk,
  ADD COLUMN IF NOT EXISTS is_kol_zatecena DECIMAL(18,3) NULL AFTER is_kol_blagajna,
  ADD COLUMN IF NOT EXISTS is_kol_razlika DECIMAL(18,3) NULL AFTER is_kol_zatecena,
  ADD COLUMN IF NOT EXISTS is_pros_nab_vpc DECIMAL(18,2) NULL AFTER is_kol_razlika,
  ADD COLUMN IF NOT EXISTS is_vpc DECIMAL(18,2) NULL AFTER is_pros_nab_vpc,
  ADD COLUMN IF NOT EXISTS is_pdv_id_fk INT NULL AFTER is_vpc,
  ADD COLUMN IF NOT EXISTS is_mpc DECIMAL(18,2) NULL AFTER is_pdv_id_fk,
  ADD COLUMN IF NOT EXISTS is_tot_pros_nab_vpc DECIMAL(18,2) NULL AFTER is_mpc,
  ADD COLUMN IF NOT EXISTS is_tot_osnovica DECIMAL(18,2) NULL AFTER is_tot_pros_nab_vpc,
  ADD COLUMN IF NOT EXISTS is_tot_pdv DECIMAL(18,2) NULL AFTER is_tot_osnovica,
  ADD COLUMN IF NOT EXISTS is_tot_ukupno DECIMAL(18,2) NULL AFTER is_tot_pdv,
  ADD COLUMN IF NOT EXISTS is_pov_naknada DECIMAL(18,2) NULL AFTER is_tot_ukupno,
  ADD COLUMN IF NOT EXISTS is_tot_pov_naknada DECIMAL(18,2) NULL AFTER is_pov_naknada,
  ADD COLUMN IF NOT EXISTS is_zat_tot_pros_nab_vpc DECIMAL(18,2) NULL AFTER is_tot_pov_naknada,
  ADD COLUMN IF NOT EXISTS is_zat_osnovica DECIMAL(18,2) NULL AFTER is_zat_tot_pros_nab_vpc,
  ADD COLUMN IF NOT EXISTS is_zat_pdv DECIMAL(18,2) NULL AFTER is_zat_osnovica,
  ADD COLUMN IF NOT EXISTS is_zat_ukupno DECIMAL(18,2) NULL AFTER is_zat_pdv,
  ADD COLUMN IF NOT EXISTS is_zat_pov_naknada DECIMAL(18,2) NULL AFTER is_zat_ukupno;
ALTER TABLE PROMJENA_CIJENE_ZAGLAVLJE
  ADD COLUMN IF NOT EXISTS pcz_broj INT NULL AFTER pcz_id_pk,
  ADD COLUMN IF NOT EXISTS pcz_pr_id_fk INT NULL AFTER pcz_broj,
  ADD COLUMN IF NOT EXISTS pcz_nadnevak DATETIME NULL AFTER pcz_pr_id_fk,
  ADD COLUMN IF NOT EXISTS pcz_description VARCHAR(50) NULL AFTER pcz_nadnevak,
  ADD COLUMN IF NOT EXISTS pcz_zaduzenje_vpc DECIMAL(18,2) NULL AFTER pcz_description,
  ADD COLUMN IF NOT EXISTS pcz_zaduzenje_pdv DECIMAL(18,2) NULL AFTER pcz_zaduzenje_vpc,
  ADD COLUMN IF NOT EXISTS pcz_zaduzenje_mpc DECIMAL(18,2) NULL AFTER pcz_zaduzenje_pdv,
  ADD COLUMN IF NOT EXISTS pcz_proknjizeno BOOLEAN NULL AFTER pcz_zaduzenje_mpc;
ALTER TABLE PROMJENA_CIJENE_STAVKE
  ADD COLUMN IF NOT EXISTS pcs_pcz_id_fk INT NULL AFTER pcs_id_pk,
  ADD COLUMN IF NOT EXISTS pcs_ar_id_fk INT NULL AFTER pcs_pcz_id_fk,
  ADD COLUMN IF NOT EXISTS pcs_ar_old_price_vpc DECIMAL(18,2) NULL AFTER pcs_ar_id_fk,
  ADD COLUMN IF NOT EXISTS pcs_ar_old_pdv_id INT NULL AFTER pcs_ar_old_price_vpc,
  ADD COLUMN IF NOT EXISTS pcs_ar_old_price_mpc DECIMAL(18,2) NULL AFTER pcs_ar_old_pdv_id,
  ADD COLUMN IF NOT EXISTS pcs_ar_new_price_vpc DECIMAL(18,2) NULL AFTER pcs_ar_old_price_mpc,
  ADD COLUMN IF NOT EXISTS pcs_ar_new_pdv_id INT NULL AFTER pcs_ar_new_price_vpc,
  ADD COLUMN IF NOT EXISTS pcs_ar_new_price_mpc DECIMAL(18,2) NULL AFTER pcs_ar_new_pdv_id,
  ADD COLUMN IF NOT EXISTS pcs_ar_kolicina_skladiste DECIMAL(18,3) NULL AFTER pcs_ar_new_price_mpc,
  ADD COLUMN IF NOT EXISTS pcs_ar_zaduzenje_vpc DECIMAL(18,2) NULL AFTER pcs_ar_kolicina_skladiste,
  ADD COLUMN IF NOT EXISTS pcs_ar_zaduzenje_pdv DECIMAL(18,2) NULL AFTER pcs_ar_zaduzenje_vpc,
  ADD COLUMN IF NOT EXISTS pcs_ar_zaduzenje_mpc DECIMAL(18,2) NULL AFTER pcs_ar_zaduzenje_pdv;
ALTER TABLE NARUDZBENICA_ZAGLAVLJE
  ADD COLUMN IF NOT EXISTS nz_broj INT NULL AFTER nz_id_pk,
  ADD COLUMN IF NOT EXISTS nz_nadnevak DATETIME NULL AFTER nz_broj,
  ADD COLUMN IF NOT EXISTS nz_dj_id_fk INT NULL AFTER nz_nadnevak,
  ADD COLUMN IF NOT EXISTS nz_napomena VARCHAR(50) NULL AFTER nz_dj_id_fk,
  ADD COLUMN IF NOT EXISTS nz_flag BOOLEAN NULL AFTER nz_napomena,
  ADD COLUMN IF NOT EXISTS nz_proknjizeno BOOLEAN NULL AFTER nz_flag;
ALTER TABLE NARUDZBENICA_STAVKE
  ADD COLUMN IF NOT EXISTS ns_nz_id_fk INT NULL AFTER ns_id_pk,
  ADD COLUMN IF NOT EXISTS ns_artikal_id_fk INT NULL AFTER ns_nz_id_fk,
  ADD COLUMN IF NOT EXISTS ns_kolicina DECIMAL(18,3) NULL AFTER ns_artikal_id_fk;
ALTER TABLE POCETNO_STANJE
  ADD COLUMN IF NOT EXISTS ps_ar_id_fk INT NULL AFTER ps_id_pk,
  ADD COLUMN IF NOT EXISTS ps_pdv_id_fk INT NULL AFTER ps_ar_id_fk,
  ADD COLUMN IF NOT EXISTS ps_pov_naknada DECIMAL(18,2) NULL AFTER ps_pdv_id_fk,
  ADD COLUMN IF NOT EXISTS ps_vpc_nabavna DECIMAL(18,2) NULL AFTER ps_pov_naknada,
  ADD COLUMN IF NOT EXISTS ps_nabava_ukupno_pdv DECIMAL(18,2) NULL AFTER ps_vpc_nabavna,
  ADD COLUMN IF NOT EXISTS ps_nabava_ukupno_vpc DECIMAL(18,2) NULL AFTER ps_nabava_ukupno_pdv,
  ADD COLUMN IF NOT EXISTS ps_vpc DECIMAL(18,2) NULL AFTER ps_nabava_ukupno_vpc,
  ADD COLUMN IF NOT EXISTS ps_mpc DECIMAL(18,2) NULL AFTER ps_vpc,
  ADD COLUMN IF NOT EXISTS ps_kolicina DECIMAL(18,3) NULL AFTER ps_mpc,
  ADD COLUMN IF NOT EXISTS ps_zaduzenje_vpc DECIMAL(18,2) NULL AFTER ps_kolicina,
  ADD COLUMN IF NOT EXISTS ps_zaduzenje_pdv DECIMAL(18,2) NULL AFTER ps_zaduzenje_vpc,
  ADD COLUMN IF NOT EXISTS ps_zaduzenje_mpc DECIMAL(18,2) NULL AFTER ps_zaduzenje_pdv,
  ADD COLUMN IF NOT EXISTS ps_uk_pov_naknada DECIMAL(18,2) NULL AFTER ps_zaduzenje_mpc;
GO
-- ZASTITNI OKIDACI (provjerava ih pokretanje blagajne: DBase_Get_SYS_TRIGGERS_ALL_EXISTS, sys.triggers).
-- Izdani racun (RACUN_ZAGLAVLJE = z, RACUN_STAVKE = s) se ne brise i ne mijenja mu se sadrzaj: vrijednost koja je
-- jednom upisana ostaje (prazno polje se smije popuniti). Mijenjaju se fiskalni podaci i podaci koje mijenjaju
-- procedure Djelatnik_Update_RACUN_* i Management_Update_RACUN_* (napomena, dospijece, isporuka, kupac).
-- sys_certificates_z: broj, vrijeme, kasa, djelatnik, placanje i iznosi zaglavlja ostaju kakvi su izdani.
CREATE OR REPLACE TRIGGER sys_certificates_z BEFORE UPDATE ON RACUN_ZAGLAVLJE FOR EACH ROW
BEGIN
  IF NOT (
    (OLD.rz_broj IS NULL OR OLD.rz_broj <=> NEW.rz_broj) AND (OLD.rz_sufix IS NULL OR OLD.rz_sufix <=> NEW.rz_sufix)
      AND (OLD.rz_broj_full IS NULL OR OLD.rz_broj_full <=> NEW.rz_broj_full)
      AND (OLD.rz_vrijeme IS NULL OR OLD.rz_vrijeme <=> NEW.rz_vrijeme)
      AND (OLD.rz_dan IS NULL OR OLD.rz_dan <=> NEW.rz_dan)
      AND (OLD.rz_kasa_id_fk IS NULL OR OLD.rz_kasa_id_fk <=> NEW.rz_kasa_id_fk)
      AND (OLD.rz_djelatnik_id_fk IS NULL OR OLD.rz_djelatnik_id_fk <=> NEW.rz_djelatnik_id_fk)
      AND (OLD.rz_placanje_id_fk IS NULL OR OLD.rz_placanje_id_fk <=> NEW.rz_placanje_id_fk)
      AND (OLD.rz_pl_1_id_fk IS NULL OR OLD.rz_pl_1_id_fk <=> NEW.rz_pl_1_id_fk)
      AND (OLD.rz_pl_2_id_fk IS NULL OR OLD.rz_pl_2_id_fk <=> NEW.rz_pl_2_id_fk)
      AND (OLD.rz_pl_3_id_fk IS NULL OR OLD.rz_pl_3_id_fk <=> NEW.rz_pl_3_id_fk)
      AND (OLD.rz_pl_1_iznos IS NULL OR OLD.rz_pl_1_iznos <=> NEW.rz_pl_1_iznos)
      AND (OLD.rz_pl_2_iznos IS NULL OR OLD.rz_pl_2_iznos <=> NEW.rz_pl_2_iznos)
      AND (OLD.rz_pl_3_iznos IS NULL OR OLD.rz_pl_3_iznos <=> NEW.rz_pl_3_iznos)
      AND (OLD.rz_pdv IS NULL OR OLD.rz_pdv <=> NEW.rz_pdv)
      AND (OLD.rz_iznos_bez_popusta IS NULL OR OLD.rz_iznos_bez_popusta <=> NEW.rz_iznos_bez_popusta)
      AND (OLD.rz_popust IS NULL OR OLD.rz_popust <=> NEW.rz_popust)
      AND (OLD.rz_iznos IS NULL OR OLD.rz_iznos <=> NEW.rz_iznos)
      AND (OLD.rz_tot_pov_naknada IS NULL OR OLD.rz_tot_pov_naknada <=> NEW.rz_tot_pov_naknada)
      AND (OLD.rz_sustav_pdva IS NULL OR OLD.rz_sustav_pdva <=> NEW.rz_sustav_pdva)) THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'sys_certificates_z: sadržaj izdanog raèuna se ne može mijenjati.';
  END IF;
END
GO
-- sys_certificates_s: stavke izdanog racuna ostaju kakve su izdane.
CREATE OR REPLACE TRIGGER sys_certificates_s BEFORE UPDATE ON RACUN_STAVKE FOR EACH ROW
BEGIN
  IF NOT (
    (OLD.rs_racun_id_fk IS NULL OR OLD.rs_racun_id_fk <=> NEW.rs_racun_id_fk)
      AND (OLD.rs_artikal_id_fk IS NULL OR OLD.rs_artikal_id_fk <=> NEW.rs_artikal_id_fk)
      AND (OLD.rs_cijena_bez_popusta IS NULL OR OLD.rs_cijena_bez_popusta <=> NEW.rs_cijena_bez_popusta)
      AND (OLD.rs_cijena IS NULL OR OLD.rs_cijena <=> NEW.rs_cijena)
      AND (OLD.rs_kolicina IS NULL OR OLD.rs_kolicina <=> NEW.rs_kolicina)
      AND (OLD.rs_iznos_bez_popusta IS NULL OR OLD.rs_iznos_bez_popusta <=> NEW.rs_iznos_bez_popusta)
      AND (OLD.rs_iznos IS NULL OR OLD.rs_iznos <=> NEW.rs_iznos)
      AND (OLD.rs_pdv IS NULL OR OLD.rs_pdv <=> NEW.rs_pdv)
      AND (OLD.rs_gpdv_id_fk IS NULL OR OLD.rs_gpdv_id_fk <=> NEW.rs_gpdv_id_fk)
      AND (OLD.rs_description IS NULL OR OLD.rs_description <=> NEW.rs_description)
      AND (OLD.rs_popust IS NULL OR OLD.rs_popust <=> NEW.rs_popust)
      AND (OLD.rs_pov_naknada IS NULL OR OLD.rs_pov_naknada <=> NEW.rs_pov_naknada)
      AND (OLD.rs_tot_pov_naknada IS NULL OR OLD.rs_tot_pov_naknada <=> NEW.rs_tot_pov_naknada)
      AND (OLD.rs_gpnp_id_fk IS NULL OR OLD.rs_gpnp_id_fk <=> NEW.rs_gpnp_id_fk)
      AND (OLD.rs_pnp IS NULL OR OLD.rs_pnp <=> NEW.rs_pnp)) THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'sys_certificates_s: stavke izdanog raèuna se ne mogu mijenjati.';
  END IF;
END
GO
-- sys_assembly_files_z: izdani racun se ne brise.
CREATE OR REPLACE TRIGGER sys_assembly_files_z BEFORE DELETE ON RACUN_ZAGLAVLJE FOR EACH ROW
BEGIN
  SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'sys_assembly_files_z: izdani raèun se ne može obrisati.';
END
GO
-- sys_assembly_files_s: stavke izdanog racuna se ne brisu.
CREATE OR REPLACE TRIGGER sys_assembly_files_s BEFORE DELETE ON RACUN_STAVKE FOR EACH ROW
BEGIN
  SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'sys_assembly_files_s: stavke izdanog raèuna se ne mogu obrisati.';
END
GO
-- sys_owner_bckp: vlasniku uvijek ostaje barem jedan administrator (pristup kontrolnom centru).
CREATE OR REPLACE TRIGGER sys_owner_bckp BEFORE DELETE ON SYS_ADMINISTRATOR FOR EACH ROW
BEGIN
  IF (SELECT COUNT(*) FROM SYS_ADMINISTRATOR) <= 1 THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'sys_owner_bckp: zadnji administrator se ne može obrisati.';
  END IF;
END
GO
-- Sustavski podaci koje starija baza mozda nema (isti kljucevi kao u SQLQuery_FILL_SYS_DATA.sql).
INSERT IGNORE INTO SYS_ARTIKAL_KATEGORIJA (syak_id_pk, syak_name) VALUES
  (1, 'Roba'),
  (2, 'Usluga');
INSERT IGNORE INTO SYS_PLACANJA (sypl_id_pk, sypl_name_long, sypl_name_short, sypl_sort) VALUES
  (1, 'Kartice', 'K', 2),
  (2, 'Gotovinsko plaæanje', 'G', 1),
  (3, 'Transakcijski raèun', 'T', 3),
  (4, 'Ostalo', 'O', 4),
  (5, 'Èek', 'C', 5);
-- Verzija baze = verzija programa (mod_UPDATE.varConfig_Version_PROGRAM).
UPDATE SYS_VERSION SET syvs_nr_1 = 5, syvs_nr_2 = 3, syvs_nr_3 = 1;
INSERT INTO SYS_VERSION (syvs_nr_1, syvs_nr_2, syvs_nr_3) SELECT 5, 3, 1 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM SYS_VERSION);
