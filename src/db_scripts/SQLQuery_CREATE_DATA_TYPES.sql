-- SQLQuery_CREATE_DATA_TYPES.sql
-- Tipovi tablica za parametar @Stavke_DTable (SqlDbType.Structured, mod_DATATABLE_GET_TO_DB.vb).
-- MariaDB nema tipove tablica: svaki tip je prazna predlozak-tablica udt_X (bez kljuceva, sva polja NULL),
-- stupci redom kojim ih salje mod_DATATABLE_GET_TO_DB (redci stizu po poziciji). Procedura koja prima
-- parametar to kaze u COMMENT '@Stavke_DTable udt_X' i cita privremenu tablicu Stavke_DTable.
-- Brise ih SQLQuery_DROP_ALL_DATA_TYPES.sql.

-- Djelatnik_Insert_RACUN_ALL (mod_get_datatable_DB_RACUN)
CREATE OR REPLACE TABLE udt_RACUN_STAVKE (
  rs_id_pk INT NULL,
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
  rs_tot_pov_naknada DECIMAL(18,2) NULL
)
GO
-- Skladiste_Insert/Update_PROMJENA_CIJENE_ALL (mod_get_datatable_DB_PROMJENA_CIJENE)
CREATE OR REPLACE TABLE udt_PROMJENA_CIJENE_STAVKE (
  pcs_id_pk INT NULL,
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
  pcs_ar_zaduzenje_mpc DECIMAL(18,2) NULL
)
GO
-- Skladiste_Insert/Update_NARUDZBENICA_ALL (mod_get_datatable_DB_NARUDZBENICA)
CREATE OR REPLACE TABLE udt_NARUDZBENICA_STAVKE (
  ns_id_pk INT NULL,
  ns_nz_id_fk INT NULL,
  ns_artikal_id_fk INT NULL,
  ns_kolicina DECIMAL(18,3) NULL
)
GO
-- Management_Insert/Update_PONUDA_ALL (mod_get_datatable_DB_PONUDA)
CREATE OR REPLACE TABLE udt_PONUDA_STAVKE (
  pns_id_pk INT NULL,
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
  pns_tot_pov_nak DECIMAL(18,2) NULL
)
GO
-- Skladiste_Insert/Update_PRIMKA_ALL (mod_get_datatable_DB_PRIMKA)
CREATE OR REPLACE TABLE udt_PRIMKA_STAVKE (
  ps_id_pk INT NULL,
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
  ps_tot_pov_naknada DECIMAL(18,2) NULL
)
GO
-- Skladiste_Insert/Update_IZDATNICA_ALL (mod_get_datatable_DB_IZDATNICA)
CREATE OR REPLACE TABLE udt_IZDATNICA_STAVKE (
  is_id_pk INT NULL,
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
  is_tot_pov_naknada DECIMAL(18,2) NULL
)
GO
-- Skladiste_Insert/Update_INVENTURA_ALL (mod_get_datatable_DB_INVENTURA)
CREATE OR REPLACE TABLE udt_INVENTURA_STAVKE (
  is_id_pk INT NULL,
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
  is_zat_pov_naknada DECIMAL(18,2) NULL
)
GO
-- Skladiste_Update_POCETNO_STANJE_ALL (mod_get_datatable_DB_POCETNO_STANJE)
CREATE OR REPLACE TABLE udt_POCETNO_STANJE (
  ps_id_pk INT NULL,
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
  ps_uk_pov_naknada DECIMAL(18,2) NULL
)
