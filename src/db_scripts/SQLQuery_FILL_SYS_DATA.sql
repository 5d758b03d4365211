-- SQLQuery_FILL_SYS_DATA.sql
-- Sustavski podaci nove baze poslovne godine. Izvodi se kao jedna cjelina (retci GO se uklanjaju), nakon
-- tablica, tipova i procedura. Kljucevi su zadani, a INSERT IGNORE ostavlja postojece retke, pa ponovno
-- izvodenje nista ne mijenja.

-- Verzija baze: jednaka verziji programa (mod_UPDATE.varConfig_Version_PROGRAM), inace pokretanje trazi azuriranje.
INSERT IGNORE INTO SYS_VERSION (syvs_id_pk, syvs_nr_1, syvs_nr_2, syvs_nr_3) VALUES (1, 5, 3, 1);

-- Kategorije artikala: 1 = roba (vodi se na skladistu), 2 = usluga.
INSERT IGNORE INTO SYS_ARTIKAL_KATEGORIJA (syak_id_pk, syak_name) VALUES
  (1, 'Roba'),
  (2, 'Usluga');

-- Jedinice mjere.
INSERT IGNORE INTO SYS_JMJ (sy_jmj_id_pk, sy_jmj_name) VALUES
  (1, 'kom'), (2, 'kg'), (3, 'g'), (4, 'l'), (5, 'dl'), (6, 'm'), (7, 'm2'), (8, 'm3'), (9, 'h'), (10, 'pak');

-- Sustavski nacini placanja (kategorije nacina placanja, np_category_fk); kratko ime je oznaka
-- nacina placanja u fiskalizaciji (G gotovina, K kartice, T transakcijski racun, O ostalo, C cek).
INSERT IGNORE INTO SYS_PLACANJA (sypl_id_pk, sypl_name_long, sypl_name_short, sypl_sort) VALUES
  (1, 'Kartice', 'K', 2),
  (2, 'Gotovinsko plaæanje', 'G', 1),
  (3, 'Transakcijski raèun', 'T', 3),
  (4, 'Ostalo', 'O', 4),
  (5, 'Èek', 'C', 5);

-- POS pisaci: znakova u retku (normalno, podebljano 1, podebljano 2) i upravljacki nizovi (ESC/POS) u obliku
-- koji program cita: decimalni kodovi znakova odvojeni zarezom (n,n,...)
INSERT IGNORE INTO SYS_PRINTERI (sypr_id_pk, sypr_name, sypr_N, sypr_B1, sypr_B2, sypr_cntr_text_normal, sypr_cntr_text_bold_1,
    sypr_cntr_text_bold_2, sypr_cntr_ladica, sypr_cntr_rezac) VALUES
  (1, 'Windows pisaè', 40, 40, 20, '', '', '', '', ''),
  (2, 'ESC/POS 80 mm', 42, 42, 21, '27,33,0', '27,33,16', '27,33,48',
      '27,112,0,25,250', '29,86,66,0'),
  (3, 'ESC/POS 58 mm', 32, 32, 16, '27,33,0', '27,33,16', '27,33,48',
      '27,112,0,25,250', '29,86,66,0');

-- Administrator za prvu prijavu (prijava usporeduje upisanu sifru s adm_password ili adm_rf_id, modDjelatnik_Get_ADMINISTRATOR_Row).
-- Sifru mijenja administrator u servisu.
INSERT IGNORE INTO SYS_ADMINISTRATOR (adm_id_pk, adm_name, adm_password, adm_rf_id) VALUES
  (1, 'Administrator', 1234, NULL);

-- Grupe PDV-a (gpdv_type: 1 porezna stopa, 2 oslobodenje, 3 ne podlijeze oporezivanju, 4 prolazna stavka).
INSERT IGNORE INTO GRUPE_PDV (gpdv_id_pk, gpdv_name, gpdv_postotak, gpdv_text_porezne_obveze, gpdv_type) VALUES
  (1, 'PDV 25%', 25, NULL, 1),
  (2, 'PDV 13%', 13, NULL, 1),
  (3, 'PDV 5%', 5, NULL, 1),
  (4, 'PDV 0%', 0, 'Osloboðeno PDV-a', 2);

-- Nacini placanja.
INSERT IGNORE INTO NACINI_PLACANJA (np_id_pk, np_name, np_category_fk, np_index, np_sort, np_kar_provizija, np_active) VALUES
  (1, 'Gotovina', 2, 1, 1, 0, 1),
  (2, 'Kartica', 1, 2, 2, 0, 1),
  (3, 'Transakcijski raèun', 3, 3, 3, 0, 1);

-- Naplatni uredaj (kasa).
INSERT IGNORE INTO KASE (ks_id_pk, ks_name, ks_description) VALUES
  (1, '1', 'Kasa 1');
