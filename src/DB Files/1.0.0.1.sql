/* ERP Manager: structure of the program's own database ([DEM_DB]), version 1.0.0.1. */
/* Run by Settings_DataBase_Structure (DB Files/<version>.sql beside the exe) or loaded with the mariadb client */
/* into the chosen database: the same statements either way, no placeholders. Lines are joined until one ends */
/* with a semicolon, so every statement ends at the end of a line and comments are of the slash-star form only. */
/* Re-runnable: tables are created only when missing and the rows below are added only when missing. */

CREATE TABLE IF NOT EXISTS a0_ver (
  nr01 INT NOT NULL AUTO_INCREMENT,
  cur_ver VARCHAR(20),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_apografh (
  nr01 INT NOT NULL AUTO_INCREMENT,
  apothikh VARCHAR(255),
  etos INT,
  finished TINYINT(1) NOT NULL DEFAULT 0,
  id_apothikhs VARCHAR(50),
  id_katasthmatos VARCHAR(50),
  katasthma VARCHAR(255),
  online TINYINT(1) NOT NULL DEFAULT 0,
  perigrafh VARCHAR(255),
  sxolia TEXT,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_apografh_eidh (
  nr01 INT NOT NULL AUTO_INCREMENT,
  changed TINYINT(1) NOT NULL DEFAULT 0,
  finished TINYINT(1) NOT NULL DEFAULT 0,
  i01_nr01 INT DEFAULT -1,
  i32_nr01 INT DEFAULT -1,
  kostos DECIMAL(18,2) DEFAULT 0,
  list_id INT,
  mk_eidous INT,
  pos_diafora DECIMAL(18,2) DEFAULT 0,
  pos_fysikh DECIMAL(18,2) DEFAULT 0,
  pos_pegasus DECIMAL(18,2) DEFAULT 0,
  sn VARCHAR(100),
  sxolia VARCHAR(255),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_apografh_settings (
  nr01 INT NOT NULL AUTO_INCREMENT,
  auto_add TINYINT(1) NOT NULL DEFAULT 0,
  auto_add_text VARCHAR(255),
  auto_add_type VARCHAR(50),
  auto_crop TINYINT(1) NOT NULL DEFAULT 0,
  auto_crop_text VARCHAR(255),
  auto_crop_type VARCHAR(50),
  i00_apografh_on TINYINT(1) NOT NULL DEFAULT 0,
  kwd_kin_ap_eis INT,
  kwd_kin_ap_eks INT,
  pos_1 TINYINT(1) NOT NULL DEFAULT 0,
  pos_arnhtika TINYINT(1) NOT NULL DEFAULT 0,
  pos_dekadika TINYINT(1) NOT NULL DEFAULT 0,
  search_barcode TINYINT(1) NOT NULL DEFAULT 0,
  search_code TINYINT(1) NOT NULL DEFAULT 0,
  search_etc TINYINT(1) NOT NULL DEFAULT 0,
  search_sn TINYINT(1) NOT NULL DEFAULT 0,
  user VARCHAR(50),
  ypologismos_a VARCHAR(100),
  ypologismos_b VARCHAR(100),
  ypologismos_c VARCHAR(100),
  ypologismos_d VARCHAR(100),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_asfalistika_tameia_apodosh (
  nr01 INT NOT NULL AUTO_INCREMENT,
  hmeromhnia DATE,
  poso DECIMAL(18,2),
  sxolia TEXT,
  typos VARCHAR(50),
  wra TIME,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_b2b_diathesimothta (
  nr01 INT NOT NULL AUTO_INCREMENT,
  apothikes VARCHAR(255),
  elaxisto_ypoloipo DECIMAL(18,3) NOT NULL DEFAULT 0,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_eidh_markup (
  nr01 INT NOT NULL AUTO_INCREMENT,
  enabled TINYINT(1) NOT NULL DEFAULT 0,
  markup_l DECIMAL(18,4),
  markup_x DECIMAL(18,4),
  markup_y DECIMAL(18,4),
  nr01_eidous INT,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_eidh_markup_settings (
  nr01 INT NOT NULL AUTO_INCREMENT,
  markup DECIMAL(18,2),
  max_price_1 DECIMAL(18,2),
  max_price_2 DECIMAL(18,2),
  min_markup DECIMAL(18,2),
  nr01_i23 INT,
  pedio_timhs_agoras VARCHAR(50),
  round_decimals_1 INT,
  round_decimals_2 INT,
  round_decimals_3 INT,
  type VARCHAR(50),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_ergazomenoi (
  nr01 INT NOT NULL AUTO_INCREMENT,
  adt VARCHAR(255),
  afm VARCHAR(255),
  amka VARCHAR(255),
  dieythinsh VARCHAR(255),
  email1 VARCHAR(255),
  email2 VARCHAR(255),
  enabled TINYINT(1) NOT NULL DEFAULT 0,
  epwnymo VARCHAR(255),
  hm_apolyshs DATE,
  hm_proslhpshs DATE,
  ika VARCHAR(255),
  info TEXT,
  katasthma_id VARCHAR(50),
  kinhto1 VARCHAR(255),
  kinhto2 VARCHAR(255),
  onoma VARCHAR(255),
  perioxh VARCHAR(255),
  polh VARCHAR(255),
  thlefwno1 VARCHAR(255),
  thlefwno2 VARCHAR(255),
  tk VARCHAR(255),
  wres_ergasias DECIMAL(18,2),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_ergazomenoi_misthodosia (
  nr01 INT NOT NULL AUTO_INCREMENT,
  bonus DECIMAL(18,2),
  efka DECIMAL(18,2),
  ergazomenos_nr01 INT,
  fmy DECIMAL(18,2),
  ika_ergazomenou DECIMAL(18,2),
  ika_ergodoth DECIMAL(18,2),
  info TEXT,
  misthos DECIMAL(18,2),
  month INT,
  month_name VARCHAR(50),
  paroxh1 DECIMAL(18,2),
  paroxh2 DECIMAL(18,2),
  paroxh3 DECIMAL(18,2),
  typos VARCHAR(50),
  year INT,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_ergazomenoi_misthodosia_plhrwmes (
  nr01 INT NOT NULL AUTO_INCREMENT,
  ergazomenos_nr01 INT,
  hmeromhnia DATE,
  poso DECIMAL(18,2),
  sxolia TEXT,
  wra TIME,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_ergazomenoi_misthos (
  nr01 INT NOT NULL AUTO_INCREMENT,
  bonus DECIMAL(18,2),
  efka DECIMAL(18,2),
  ergazomenos_nr01 INT,
  fmy DECIMAL(18,2),
  ika_ergazomenou DECIMAL(18,2),
  ika_ergodoth DECIMAL(18,2),
  info TEXT,
  misthos DECIMAL(18,2),
  paroxh1 DECIMAL(18,2),
  paroxh2 DECIMAL(18,2),
  paroxh3 DECIMAL(18,2),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_ergazomenoi_misthos_paroxes (
  nr01 INT NOT NULL AUTO_INCREMENT,
  paroxh1 VARCHAR(100),
  paroxh2 VARCHAR(100),
  paroxh3 VARCHAR(100),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_foros_apodosh (
  nr01 INT NOT NULL AUTO_INCREMENT,
  hmeromhnia DATE,
  periodos_apo DATE,
  periodos_ews DATE,
  poso DECIMAL(18,2),
  sxolia TEXT,
  typos INT,
  wra TIME,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_fpa_apodosh (
  nr01 INT NOT NULL AUTO_INCREMENT,
  hmeromhnia DATE,
  periodos_apo DATE,
  periodos_ews DATE,
  poso DECIMAL(18,2),
  sxolia TEXT,
  typos INT,
  wra TIME,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_image_apothikhs (
  nr01 INT NOT NULL AUTO_INCREMENT,
  nr01_i00 INT,
  nr01_image INT,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_image_gallery (
  nr01 INT NOT NULL AUTO_INCREMENT,
  category VARCHAR(100),
  height VARCHAR(20),
  name VARCHAR(255),
  pic LONGBLOB,
  width VARCHAR(20),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_image_gallery_categories (
  nr01 INT NOT NULL AUTO_INCREMENT,
  name VARCHAR(255),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_labels (
  nr01 INT NOT NULL AUTO_INCREMENT,
  label_layout LONGBLOB,
  label_name VARCHAR(255),
  label_type INT,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_labels_cols (
  nr01 INT NOT NULL AUTO_INCREMENT,
  col_description VARCHAR(255),
  col_name VARCHAR(255),
  label_nr01 INT,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_labels_types (
  nr01 INT NOT NULL AUTO_INCREMENT,
  name VARCHAR(100),
  table_name VARCHAR(64),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_locked_recs (
  nr01 INT NOT NULL AUTO_INCREMENT,
  rec_num INT,
  table_name VARCHAR(64),
  user VARCHAR(50),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_pegasus_import_cols (
  nr01 INT NOT NULL AUTO_INCREMENT,
  dbcol VARCHAR(50),
  forced_value TINYINT(1) NOT NULL DEFAULT 0,
  import_set INT,
  name VARCHAR(255),
  sort_order INT,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_pegasus_import_sets (
  nr01 INT NOT NULL AUTO_INCREMENT,
  dbtable VARCHAR(64),
  name VARCHAR(255),
  omada_stx INT DEFAULT -1,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_pegasus_tables (
  nr01 INT NOT NULL AUTO_INCREMENT,
  connected_subtable_check_before VARCHAR(255),
  connected_table VARCHAR(255),
  connected_table_give VARCHAR(255),
  connected_table_return VARCHAR(255),
  forced_value TINYINT(1) NOT NULL DEFAULT 0,
  is_connected TINYINT(1) NOT NULL DEFAULT 0,
  name VARCHAR(255),
  peg_id VARCHAR(50),
  table_name VARCHAR(64),
  unique_values TINYINT(1) NOT NULL DEFAULT 0,
  var_length VARCHAR(20),
  var_type VARCHAR(50),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_pinakes_poleis (
  nr01 INT NOT NULL AUTO_INCREMENT,
  perigrafh VARCHAR(255),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_settings_apostoles_email_sms (
  nr01 INT NOT NULL AUTO_INCREMENT,
  email_kartela_analytikh LONGBLOB,
  email_kartela_synoptikh LONGBLOB,
  email_mynhma LONGBLOB,
  email_thema VARCHAR(255),
  sms_message TEXT,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_settings_layout_filters (
  nr01 INT NOT NULL AUTO_INCREMENT,
  form_name VARCHAR(150),
  layout LONGBLOB,
  name VARCHAR(150),
  type VARCHAR(20),
  user VARCHAR(50),
  value TEXT,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_settings_mailserver (
  nr01 INT NOT NULL AUTO_INCREMENT,
  enabled VARCHAR(10) NOT NULL DEFAULT 'False',
  password VARCHAR(255),
  sender_address VARCHAR(255),
  sender_name VARCHAR(255),
  smtp_server_address VARCHAR(255),
  smtp_server_port VARCHAR(255),
  smtp_server_type VARCHAR(255),
  username VARCHAR(255),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_settings_pedia_apostolwn (
  nr01 INT NOT NULL AUTO_INCREMENT,
  cc_email VARCHAR(255),
  cc_sms VARCHAR(255),
  pel_email VARCHAR(255),
  pel_sms VARCHAR(255),
  prom_email VARCHAR(255),
  prom_sms VARCHAR(255),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_settings_smsserver (
  nr01 INT NOT NULL AUTO_INCREMENT,
  authorization_key VARCHAR(255),
  enabled VARCHAR(10) NOT NULL DEFAULT 'False',
  server_address VARCHAR(255),
  username VARCHAR(255),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_settings_taxis (
  nr01 INT NOT NULL AUTO_INCREMENT,
  password VARCHAR(255),
  taxis_address VARCHAR(255),
  type VARCHAR(20),
  username VARCHAR(255),
  vat VARCHAR(20),
  xml_data TEXT,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_settings_updateserver (
  nr01 INT NOT NULL AUTO_INCREMENT,
  auto_update VARCHAR(10) NOT NULL DEFAULT 'False',
  host VARCHAR(255),
  password VARCHAR(255),
  path_b2b_connector VARCHAR(255),
  path_erp_manager VARCHAR(255),
  user VARCHAR(255),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_syndromes (
  nr01 INT NOT NULL AUTO_INCREMENT,
  energh TINYINT(1) NOT NULL DEFAULT 0,
  nr01_pelath INT,
  nr01_yphresias INT,
  nr01_ypokatasthmatos VARCHAR(50),
  schedule_date DATE,
  schedule_enabled TINYINT(1) NOT NULL DEFAULT 0,
  sxolia TEXT,
  timh_agoras DECIMAL(18,2),
  timh_pwlhshs DECIMAL(18,2),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_syndromes_ananewseis (
  nr01 INT NOT NULL AUTO_INCREMENT,
  hm_ananewshs DATE,
  hm_lhkshs DATE,
  nr01_syndromhs INT,
  periodos_num INT,
  periodos_type VARCHAR(50),
  posothta INT,
  sxolia TEXT,
  synolo_agoras DECIMAL(18,2),
  synolo_pwlhshs DECIMAL(18,2),
  timh_agoras DECIMAL(18,3),
  timh_pwlhshs DECIMAL(18,3),
  typos_ananewshs VARCHAR(50),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_syndromes_automations_settings (
  nr01 INT NOT NULL AUTO_INCREMENT,
  enabled TINYINT(1) NOT NULL DEFAULT 0,
  password VARCHAR(255),
  username VARCHAR(255),
  wra_ekteleshs VARCHAR(8) NOT NULL DEFAULT '00:00:00',
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_syndromes_automations_settings_timer (
  nr01 INT NOT NULL AUTO_INCREMENT,
  hmeres1 INT NOT NULL DEFAULT 0,
  hmeres2 INT NOT NULL DEFAULT 0,
  hmeres3 INT NOT NULL DEFAULT 0,
  hmeres4 INT NOT NULL DEFAULT 0,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_syndromes_automations_to_send (
  nr01 INT NOT NULL AUTO_INCREMENT,
  nr01_syndromhs INT,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_syndromes_eidh_katakermatismou (
  nr01 INT NOT NULL AUTO_INCREMENT,
  enabled TINYINT(1) NOT NULL DEFAULT 0,
  perigrafh VARCHAR(255),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_syndromes_eidh_katakermatismou_agores (
  nr01 INT NOT NULL AUTO_INCREMENT,
  hm_agoras DATE,
  nr01_eidous BIGINT,
  timh_agoras DECIMAL(18,2),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_syndromes_eidh_katakermatismou_times_etous (
  nr01 INT NOT NULL AUTO_INCREMENT,
  ananewseis INT,
  etos INT,
  kostos_tem DECIMAL(18,2),
  nr01_eidous INT,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_syndromes_paraggelies_settings (
  nr01 INT NOT NULL AUTO_INCREMENT,
  apo VARCHAR(50),
  apothikh VARCHAR(50),
  katastash VARCHAR(50),
  katasthma VARCHAR(50),
  oxhma VARCHAR(50),
  parastatiko VARCHAR(50),
  parastatiko_pistwshs VARCHAR(50),
  peg_user VARCHAR(50),
  pros VARCHAR(50),
  shmeiwseis TEXT,
  skopos_diakinhshs VARCHAR(50),
  times_me_fpa TINYINT NOT NULL DEFAULT 0,
  tropos_eisprakshs VARCHAR(50),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_syndromes_yphresies (
  nr01 INT NOT NULL AUTO_INCREMENT,
  aitiologia_timologiou VARCHAR(255),
  enabled TINYINT(1) NOT NULL DEFAULT 0,
  katakermatismos_enabled TINYINT(1) NOT NULL DEFAULT 0,
  nr01_eidous_katakermatismou BIGINT,
  nr01_i00 INT,
  perigrafh VARCHAR(255),
  periodos_pos INT,
  periodos_type VARCHAR(50),
  plhrhs_perigrafh TEXT,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_syndromes_yphresies_agores (
  nr01 INT NOT NULL AUTO_INCREMENT,
  nr01_yphresias INT,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_users (
  nr01 INT NOT NULL AUTO_INCREMENT,
  admin TINYINT(1) NOT NULL DEFAULT 0,
  enabled TINYINT(1) NOT NULL DEFAULT 1,
  nickname VARCHAR(100),
  password VARCHAR(255),
  peg_nr01 INT,
  username VARCHAR(50),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_users_access (
  nr01 INT NOT NULL AUTO_INCREMENT,
  enabled TINYINT(1) NOT NULL DEFAULT 0,
  setting_id INT,
  user_id VARCHAR(50),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_users_access_settings (
  nr01 INT NOT NULL AUTO_INCREMENT,
  kathgoria VARCHAR(255),
  module VARCHAR(5),
  order_kathgoria INT,
  order_perigrafh INT,
  perigrafh VARCHAR(255),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_users_per_tmhma (
  nr01 INT NOT NULL AUTO_INCREMENT,
  m0_tmhmata_nr01 INT,
  m0_users_nr01 INT,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m0_users_tmhmata (
  nr01 INT NOT NULL AUTO_INCREMENT,
  perigrafh VARCHAR(50),
  xrwma INT,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m1_akoustika_colors (
  nr01 INT NOT NULL AUTO_INCREMENT,
  enabled TINYINT(1) NOT NULL DEFAULT 0,
  name VARCHAR(255),
  styl VARCHAR(50),
  xrwma INT,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m1_akoustika_typoi (
  nr01 INT NOT NULL AUTO_INCREMENT,
  ekptwsh DECIMAL(18,2),
  enabled TINYINT(1) NOT NULL DEFAULT 0,
  kwd_eidous_erp VARCHAR(50),
  mk_eidous_erp INT,
  name VARCHAR(255),
  needs_yliko TINYINT(1) NOT NULL DEFAULT 0,
  picture INT,
  styl VARCHAR(50),
  xrewsh_eidous_erp TINYINT(1) NOT NULL DEFAULT 0,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m1_akoustika_typoi_parts (
  nr01 INT NOT NULL AUTO_INCREMENT,
  akoustika_stx2 VARCHAR(50),
  akoustika_stx2_value VARCHAR(255),
  akoustika_stx3 VARCHAR(50),
  akoustika_stx3_value VARCHAR(255),
  ekptwsh_ergasthriou DECIMAL(18,2),
  ekptwsh_stock DECIMAL(18,2),
  part_name VARCHAR(50),
  part_stx1 VARCHAR(50),
  part_stx1_value VARCHAR(255),
  part_stx2 VARCHAR(50),
  part_stx2_value VARCHAR(255),
  part_ypoomada VARCHAR(255),
  type VARCHAR(50),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m1_akoustika_vent (
  nr01 INT NOT NULL AUTO_INCREMENT,
  enabled TINYINT(1) NOT NULL DEFAULT 0,
  name VARCHAR(255),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m1_akoustika_ylika (
  nr01 INT NOT NULL AUTO_INCREMENT,
  enabled TINYINT(1) NOT NULL DEFAULT 0,
  name VARCHAR(255),
  styl VARCHAR(50),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m1_b2b_astheneis (
  nr01 INT NOT NULL AUTO_INCREMENT,
  amka VARCHAR(255),
  arithmos VARCHAR(255),
  dieythynsh VARCHAR(255),
  email VARCHAR(255),
  enabled TINYINT(1) NOT NULL DEFAULT 0,
  epwnymo VARCHAR(255),
  hm_gennhshs DATE,
  nr01_giatrou INT,
  nr01_katasthmata VARCHAR(50),
  nr01_pelaths_lianikhs INT,
  nr01_synergaths INT,
  onoma VARCHAR(255),
  p01_polhs VARCHAR(50),
  patrwnymo VARCHAR(255),
  shmeiwseis TEXT,
  stoixeia_syggenh1 VARCHAR(255),
  stoixeia_syggenh2 VARCHAR(255),
  text_katasthma_h_pelaths TEXT,
  text_pelaths_lianikhs TEXT,
  thl_kinhto VARCHAR(255),
  thl_stathero VARCHAR(255),
  thl_syggenh1 VARCHAR(255),
  thl_syggenh2 VARCHAR(255),
  tk VARCHAR(255),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m1_b2b_helpfiles (
  nr01 INT NOT NULL AUTO_INCREMENT,
  helpfile LONGBLOB,
  perigrafh VARCHAR(255),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m1_b2b_paraggelies (
  nr01 INT NOT NULL AUTO_INCREMENT,
  aa_paraggelias_pelath INT,
  hm_kataxwrhshs DATE,
  id_asthenh VARCHAR(50),
  id_katasthmatos VARCHAR(50),
  id_synergath VARCHAR(50),
  type VARCHAR(50),
  wra_kataxwrhshs TIME,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m1_b2b_paraggelies_eggrafes (
  nr01 INT NOT NULL AUTO_INCREMENT,
  fpa DECIMAL(18,2),
  id_paraggelias INT,
  meriko_synolo DECIMAL(18,2),
  mk_eidous INT,
  perigrafh_eidous VARCHAR(255),
  posothta DECIMAL(18,2),
  teliko_synolo DECIMAL(18,2),
  timh DECIMAL(18,2),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m1_b2b_paraggelies_eggrafes_akoustika (
  nr01 INT NOT NULL AUTO_INCREMENT,
  id_eggrafhs INT,
  id_paraggelias VARCHAR(255),
  id_vent VARCHAR(255),
  id_xrwmatos VARCHAR(255),
  id_ylikou VARCHAR(255),
  styl VARCHAR(50),
  vent VARCHAR(50),
  xrwma VARCHAR(50),
  yliko VARCHAR(50),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m1_b2b_paraggelies_eggrafes_ekmageia (
  nr01 INT NOT NULL AUTO_INCREMENT,
  ekmageio VARCHAR(50),
  id_eggrafhs INT,
  id_ekmageiou VARCHAR(255),
  id_paraggelias VARCHAR(255),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m1_b2b_settings (
  nr01 INT NOT NULL AUTO_INCREMENT,
  id1 VARCHAR(255),
  id2 VARCHAR(255),
  id3 VARCHAR(255),
  id4 VARCHAR(255),
  id5 VARCHAR(255),
  id6 DECIMAL(18,2) NOT NULL DEFAULT 0,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m1_doctors (
  nr01 INT NOT NULL AUTO_INCREMENT,
  afm VARCHAR(255),
  diakritiko VARCHAR(255),
  dieythinsh VARCHAR(255),
  eidikothta VARCHAR(255),
  email1 VARCHAR(255),
  email2 VARCHAR(255),
  epwnymo VARCHAR(255),
  info TEXT,
  katasthma_id VARCHAR(50),
  kinhto1 VARCHAR(255),
  kinhto2 VARCHAR(255),
  onoma VARCHAR(255),
  perioxh VARCHAR(255),
  polh VARCHAR(255),
  thlefwno1 VARCHAR(255),
  thlefwno2 VARCHAR(255),
  tk VARCHAR(255),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m1_doctors_economics (
  nr01 INT NOT NULL AUTO_INCREMENT,
  asthenhs VARCHAR(255),
  doctor_nr01 INT,
  kathgoria_kinhshs INT,
  nr01_asthenhs INT,
  p01_date DATE,
  p02_time TIME,
  poso DECIMAL(18,2),
  sxolia TEXT,
  temaxia DECIMAL(18,2),
  typos VARCHAR(50),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m1_paraggelies (
  nr01 INT NOT NULL AUTO_INCREMENT,
  mk_a57 INT,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m1_paraggelies_eggrafes (
  nr01 INT NOT NULL AUTO_INCREMENT,
  ekp1_poso DECIMAL(18,2),
  ekp2_poso DECIMAL(18,2),
  mk_a58 INT,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m1_paraggelies_pososta_settings (
  nr01 INT NOT NULL AUTO_INCREMENT,
  kat1_max_poso DECIMAL(18,3),
  kat1_pososto DECIMAL(18,3),
  kat2_max_poso DECIMAL(18,3),
  kat2_pososto DECIMAL(18,3),
  ypoomades TEXT,
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m1_paraggelies_settings (
  nr01 INT NOT NULL AUTO_INCREMENT,
  esw_katastash VARCHAR(50),
  esw_katasthma VARCHAR(50),
  esw_oxhma VARCHAR(50),
  esw_parastatiko VARCHAR(50),
  esw_shmeiwseis VARCHAR(255),
  esw_skopos_diakinhshs VARCHAR(50),
  lian_apo VARCHAR(50),
  lian_apothikh VARCHAR(50),
  lian_katastash VARCHAR(50),
  lian_katasthma VARCHAR(50),
  lian_oxhma VARCHAR(50),
  lian_parastatiko VARCHAR(255),
  lian_pros VARCHAR(50),
  lian_shmeiwseis VARCHAR(255),
  lian_skopos_diakinhshs VARCHAR(50),
  peg_user VARCHAR(255),
  tim_apo VARCHAR(50),
  tim_apothikh VARCHAR(255),
  tim_katastash VARCHAR(255),
  tim_katasthma VARCHAR(255),
  tim_kathestws_fpa VARCHAR(50),
  tim_oxhma VARCHAR(50),
  tim_parastatiko VARCHAR(255),
  tim_pelaths VARCHAR(255),
  tim_pros VARCHAR(50),
  tim_shmeiwseis VARCHAR(255),
  tim_skopos_diakinhshs VARCHAR(50),
  tim_times_me_fpa TINYINT NOT NULL DEFAULT 0,
  tim_tropos_eisprakshs VARCHAR(255),
  tim_ypokatasthma VARCHAR(255),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS m1_settings_eopyy (
  nr01 INT NOT NULL AUTO_INCREMENT,
  aitiologia VARCHAR(255),
  aitiologia_text TEXT,
  apothiki_eksagwghs VARCHAR(255),
  ar_kykloforias VARCHAR(255),
  katastash VARCHAR(255),
  kath_fpa VARCHAR(255),
  parastatiko VARCHAR(255),
  parathrhseis TEXT,
  peg_user VARCHAR(255),
  pelaths VARCHAR(255),
  shmeiwseis TEXT,
  skopos_diakinhshs VARCHAR(255),
  skopos_diakinhshs_text TEXT,
  times_me_fpa VARCHAR(10),
  tropos_eisprakshs VARCHAR(255),
  tropos_metaforas VARCHAR(255),
  ypok_pelath VARCHAR(255),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS send_to_logs (
  nr01 INT NOT NULL AUTO_INCREMENT,
  email_attachment VARCHAR(255),
  email_body TEXT,
  email_cc VARCHAR(1000),
  email_result TEXT,
  email_subject VARCHAR(255),
  email_to VARCHAR(1000),
  id_synallasomenou VARCHAR(255),
  sms_message TEXT,
  sms_result TEXT,
  sms_to VARCHAR(255),
  sms_transmit_id VARCHAR(255),
  synallassomenos_type VARCHAR(255),
  type VARCHAR(10),
  remdate DATE,
  remtime TIME,
  remuser VARCHAR(50),
  remfdate DATE,
  remftime TIME,
  remfuser VARCHAR(50),
  PRIMARY KEY (nr01)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

/* Rows the program reads and never inserts. No user, licence or key is seeded. */
/* a0_ver row 1: the version the startup check compares against the assembly version. */
INSERT INTO a0_ver (nr01, cur_ver) VALUES (1, '1.0.0.1') ON DUPLICATE KEY UPDATE cur_ver = VALUES(cur_ver);

/* Mail servers 1 and 2 (only ever updated). Disabled and empty; the text fields are kept encrypted by the program. */
INSERT IGNORE INTO m0_settings_mailserver (nr01, enabled, sender_address, sender_name, username, password, smtp_server_address, smtp_server_port, smtp_server_type) VALUES
  (1, 'False', '', '', '', '', '', '', ''),
  (2, 'False', '', '', '', '', '', '', '');

/* Tax-number lookup: the request template Mod_Taxis_Functions fills ([%%MY_USERNAME%%], [%%MY_PASSWORD%%], */
/* [%%MY_AFM%%], [%%REQUESTED_AFM%%]); the service address points at the local stand-in service on 127.0.0.1. */
INSERT IGNORE INTO m0_settings_taxis (nr01, Type, Taxis_Address, XML_Data, VAT, Username, Password) VALUES
  (1, 'Request', 'http://127.0.0.1/', '<env:Envelope xmlns:env="http://www.w3.org/2003/05/soap-envelope"><env:Header><Security><UsernameToken><Username>[%%MY_USERNAME%%]</Username><Password>[%%MY_PASSWORD%%]</Password></UsernameToken></Security></env:Header><env:Body><AfmMethod><INPUT_REC><afm_called_by>[%%MY_AFM%%]</afm_called_by><afm_called_for>[%%REQUESTED_AFM%%]</afm_called_for></INPUT_REC></AfmMethod></env:Body></env:Envelope>', '', '', '');

/* Update server row 1: folder names set, host empty (the program stores it encrypted when set), no auto update. */
INSERT IGNORE INTO m0_settings_updateserver (nr01, Host, Path_ERP_Manager, Path_B2B_Connector, User, Password, Auto_Update) VALUES
  (1, '', 'ERP Manager', 'B2B Connector', '', '', 'False');

/* Subscription automation settings and timer, row 1 (read with Rows(0), only ever updated). */
INSERT IGNORE INTO m0_syndromes_automations_settings (nr01, enabled, wra_ekteleshs, username, password) VALUES (1, 0, '00:00:00', '', '');
INSERT IGNORE INTO m0_syndromes_automations_settings_timer (nr01, hmeres1, hmeres2, hmeres3, hmeres4) VALUES (1, 0, 0, 0, 0);

/* Payroll allowance labels, row 1 (an empty label means the allowance is not used). */
INSERT IGNORE INTO m0_ergazomenoi_misthos_paroxes (nr01, paroxh1, paroxh2, paroxh3) VALUES (1, '', '', '');

/* B2B settings rows the code reads by number: 1 to 4 (NULL = not set), 14 to 18 (-1 = not set). */
INSERT IGNORE INTO m1_b2b_settings (nr01, id1, id2, id3, id4, id5, id6) VALUES
  (1, NULL, NULL, NULL, NULL, NULL, 0),
  (2, NULL, NULL, NULL, NULL, NULL, 0),
  (3, NULL, NULL, NULL, NULL, NULL, 0),
  (4, NULL, NULL, NULL, NULL, NULL, 0),
  (14, '-1', '-1', '-1', '-1', '-1', 0),
  (15, '-1', '-1', '-1', '-1', '-1', 0),
  (16, '-1', '-1', '-1', '-1', '-1', 0),
  (17, '-1', '-1', '-1', '-1', '-1', 0),
  (18, '-1', '-1', '-1', '-1', '-1', 0);

/* The access rights Check_User_Access looks up (kathgoria, perigrafh); module is the licence module letter */
/* of the screens they guard (C accounting, E subscriptions), as the user editor filters them. */
INSERT IGNORE INTO m0_users_access_settings (nr01, kathgoria, perigrafh, module, order_kathgoria, order_perigrafh) VALUES
  (1, 'Λογιστήριο', 'Εργαζόμενοι / Πρόσβαση στη Φόρμα', 'C', 1, 1),
  (2, 'Λογιστήριο', 'Απόδοση Φ.Π.Α / Πρόσβαση στη Φόρμα', 'C', 1, 2),
  (3, 'Λογιστήριο', 'Απόδοση Φόρου Εισοδήματος / Πρόσβαση στη Φόρμα', 'C', 1, 3),
  (4, 'Λογιστήριο', 'Απόδοση Ασφαλιστικών Ταμείων / Πρόσβαση στη Φόρμα', 'C', 1, 4),
  (5, 'Συνδρομητικές Υπηρεσίες', 'Πρόσβαση στη Φόρμα', 'E', 2, 1),
  (6, 'Συνδρομητικές Υπηρεσίες', 'Προσθήκη Συνδρομής', 'E', 2, 2),
  (7, 'Συνδρομητικές Υπηρεσίες', 'Διαχείριση Συνδρομής', 'E', 2, 3),
  (8, 'Συνδρομητικές Υπηρεσίες', 'Διαχείριση Συνδρομής -> Καταχώρηση', 'E', 2, 4),
  (9, 'Συνδρομητικές Υπηρεσίες', 'Διαγραφή Συνδρομής', 'E', 2, 5),
  (10, 'Συνδρομητικές Υπηρεσίες', 'Ανανέωση Συνδρομής', 'E', 2, 6),
  (11, 'Συνδρομητικές Υπηρεσίες', 'Διαχείριση Ανανέωσης Συνδρομής', 'E', 2, 7),
  (12, 'Συνδρομητικές Υπηρεσίες', 'Διαγραφή Ανανέωσης Συνδρομής', 'E', 2, 8),
  (13, 'Συνδρομητικές Υπηρεσίες', 'Προβολή Extra Οικονομικών Στοιχείων', 'E', 2, 9),
  (14, 'Διαχείριση Συνδρομητικών Υπηρεσιών', 'Πρόσβαση στη Φόρμα', 'E', 3, 1),
  (15, 'Διαχείριση Συνδρομητικών Υπηρεσιών', 'Προσθήκη Υπηρεσίας', 'E', 3, 2),
  (16, 'Διαχείριση Συνδρομητικών Υπηρεσιών', 'Διαχείριση Υπηρεσίας', 'E', 3, 3),
  (17, 'Διαχείριση Συνδρομητικών Υπηρεσιών', 'Διαχείριση Υπηρεσίας -> Καταχώρηση', 'E', 3, 4),
  (18, 'Διαχείριση Συνδρομητικών Υπηρεσιών', 'Διαχείριση Υπηρεσίας -> Μαζική Ενημέρωση Τιμών Συνδρομών', 'E', 3, 5),
  (19, 'Διαχείριση Συνδρομητικών Υπηρεσιών', 'Διαχείριση Υπηρεσίας -> Προβολή Extra Οικονομικών Στοιχείων', 'E', 3, 6),
  (20, 'Διαχείριση Συνδρομητικών Υπηρεσιών', 'Διαγραφή Υπηρεσίας', 'E', 3, 7),
  (21, 'Διαχείριση Συνδρομητικών Υπηρεσιών', 'Προσθήκη Αγοράς Υπηρεσίας', 'E', 3, 8),
  (22, 'Διαχείριση Συνδρομητικών Υπηρεσιών', 'Διαχείριση Αγοράς Υπηρεσίας', 'E', 3, 9),
  (23, 'Διαχείριση Συνδρομητικών Υπηρεσιών', 'Διαχείριση Αγοράς Υπηρεσίας -> Καταχώρηση', 'E', 3, 10),
  (24, 'Διαχείριση Συνδρομητικών Υπηρεσιών', 'Διαγραφή Αγοράς Υπηρεσίας', 'E', 3, 11),
  (25, 'Διαχείριση Συνδρομητικών Υπηρεσιών', 'Προβολή Extra Οικονομικών Στοιχείων', 'E', 3, 12),
  (26, 'Διαχείριση Συνδρομητικών Υπηρεσιών', 'Στατιστικό Ανανεώσεων Ανά Έτος', 'E', 3, 13);

/* Markup settings of the three price lists (Eidh_markup and Eidh_Markup_Settings read them by type and only update */
/* them); nr01_i23 names the ERP price list (PEG i23 rows 1 to 3). */
INSERT IGNORE INTO m0_eidh_markup_settings (nr01, type, nr01_i23, pedio_timhs_agoras, markup, min_markup, max_price_1, max_price_2, round_decimals_1, round_decimals_2, round_decimals_3) VALUES
  (1, 'Λιανική', 1, 'i00.p610', 0, 0, 10, 100, 2, 2, 2),
  (2, 'Χονδρική', 2, 'i00.p610', 0, 0, 10, 100, 2, 2, 2),
  (3, 'Υπερχονδρική', 3, 'i00.p610', 0, 0, 10, 100, 2, 2, 2);

/* The ERP item fields (i00) that item-import templates can hold (Apothikh_Eidh_Import(_Maketes) read them and never */
/* write them): label, type (S text, N number "integer,decimal" digits, B yes/no), whether every template must hold */
/* it, whether its values must be unique, and for fields that store a code of another ERP table: that table, the */
/* column stored and the column the Excel text matches, and the field it needs first ('_' for none). */
INSERT IGNORE INTO m0_pegasus_tables (nr01, table_name, peg_id, name, var_type, var_length, forced_value, unique_values, is_connected, connected_table, connected_table_give, connected_table_return, connected_subtable_check_before) VALUES
  (1, 'i00', 'nr01', 'ΜΚ', 'N', '10,1', 0, 1, 0, '_', '', '', '_'),
  (2, 'i00', 'pno', 'Κωδικός', 'S', '50', 0, 1, 0, '_', '', '', '_'),
  (3, 'i00', 'name', 'Περιγραφή', 'S', '100', 1, 0, 0, '_', '', '', '_'),
  (4, 'i00', 'p9000', 'Δεύτερη Περιγραφή', 'S', '100', 0, 0, 0, '_', '', '', '_'),
  (5, 'i00', 'p9001', 'Αντιστοιχία (Κωδ. Εργοστασίου)', 'S', '25', 0, 1, 0, '_', '', '', '_'),
  (6, 'i00', 'p01', 'Barcode', 'S', '25', 0, 1, 0, '_', '', '', '_'),
  (7, 'i00', 'timh1', 'Τιμή Κόστους (Συμφωνημένη Τιμή Αγοράς)', 'N', '16,3', 0, 0, 0, '_', '', '', '_'),
  (8, 'i00', 'p610', 'Τιμή Αγοράς', 'N', '16,3', 0, 0, 0, '_', '', '', '_'),
  (9, 'i00', 'timh2', 'Τιμή Λιανικής', 'N', '16,3', 0, 0, 0, '_', '', '', '_'),
  (10, 'i00', 'timh3', 'Τιμή Χονδρικής', 'N', '16,3', 0, 0, 0, '_', '', '', '_'),
  (11, 'i00', 'timh4', 'Τιμή Υπερχονδρικής', 'N', '16,3', 0, 0, 0, '_', '', '', '_'),
  (12, 'i00', 'fpa', 'Φ.Π.Α', 'S', '0', 0, 0, 1, 'i13', 'nr01', '[AS_TABLE].p03', '_'),
  (13, 'i00', 'ths', 'Μονάδα Μέτρησης', 'S', '0', 0, 0, 1, 'i24', 'p01', '[AS_TABLE].p02', '_'),
  (14, 'i00', 'p602', 'Προμηθευτής', 'S', '0', 0, 0, 1, 'a00', 'nr01', '[AS_TABLE].p19', '_'),
  (15, 'i00', 'p62', 'Τύπος Είδους', 'S', '0', 0, 0, 1, 'i10', 'p01', '[AS_TABLE].p02', '_'),
  (16, 'i00', 'p9907', 'Κατασκευαστής', 'S', '0', 0, 0, 1, 'i49', 'p01', '[AS_TABLE].p02', '_'),
  (17, 'i00', 'p9901', 'Ομάδα', 'S', '0', 0, 0, 1, 'i21', 'nr01', '[AS_TABLE].p00', '_'),
  (18, 'i00', 'p9902', 'Υποομάδα', 'S', '0', 0, 0, 1, 'i22', 'nr01', '[AS_TABLE].p00', '[DB_TABLE].p9901'),
  (19, 'i00', 'p910', 'Οικογένεια', 'S', '0', 0, 0, 1, 'i29', 'nr01', '[AS_TABLE].p00', '[DB_TABLE].p9902'),
  (20, 'i00', 'p911', 'Υποοικογένεια', 'S', '0', 0, 0, 1, 'i30', 'nr01', '[AS_TABLE].p00', '[DB_TABLE].p910'),
  (21, 'i00', 'ps01', 'Παρακολουθεί Serial Number', 'B', '0', 0, 0, 0, '_', '', '', '_'),
  (22, 'i00', 'p904', 'Παρακολουθεί Παρτίδες', 'B', '0', 0, 0, 0, '_', '', '', '_');

/* Preinstalled layouts of the customer card (row 1; Settings_Apostoles' Restore copies them into the user's row 2, */
/* which Kartela_pelath prints): the analytic and the summary card, XML report layouts declaring the parameters */
/* Kartela_pelath.Fr_Load_Report fills; the printed columns are the card grid's own. */
INSERT IGNORE INTO m0_settings_apostoles_email_sms (nr01, email_kartela_analytikh, email_kartela_synoptikh) VALUES (1,
  '<?xml version="1.0" encoding="utf-8" standalone="yes"?><XtraReportsLayoutSerializer SerializerVersion="1" Ref="1" ControlType="DevExpress.XtraReports.UI.XtraReport" Name="Kartela_Analytikh" DisplayName="Αναλυτική Καρτέλα Πελάτη"><Parameters><Item1 Ref="2" Name="Stoixeia_Kwdikos" /><Item2 Ref="3" Name="Stoixeia_Epwnymia" /><Item3 Ref="4" Name="Stoixeia_AFM" /><Item4 Ref="5" Name="Stoixeia_Dieythinsh" /><Item5 Ref="6" Name="Analysh_Timologiwn" /><Item6 Ref="7" Name="Analysh_Deltiwn_Apostolhs" /><Item7 Ref="8" Name="Analysh_Apodeiksewn_Eisprakshs" /><Item8 Ref="9" Name="Analysh_Loipwn_Kinhsewn" /><Item9 Ref="10" Name="Analysh_Kentriko" /><Item10 Ref="11" Name="Analysh_Ypokatasthmata" /><Item11 Ref="12" Name="Hm_Apo" /><Item12 Ref="13" Name="Hm_Ews" /><Item13 Ref="14" Name="Hm_Ekdoshs" /><Item14 Ref="15" Name="Orio_Pistwshs" /><Item15 Ref="16" Name="Tropos_Eisprakshs" /><Item16 Ref="17" Name="Footer_Kathara_Periodou" /><Item17 Ref="18" Name="Footer_FPA_Periodou" /><Item18 Ref="19" Name="Footer_Xrewseis_Periodou" /><Item19 Ref="20" Name="Footer_Pistwseis_Periodou" /><Item20 Ref="21" Name="Footer_Ypoloipo_Apo_Metafora_Enabled" /><Item21 Ref="22" Name="Footer_Ypoloipo_Apo_Metafora" /><Item22 Ref="23" Name="Footer_Ypoloipo_Periodou" /><Item23 Ref="24" Name="Footer_Ypoloipo_Synolo" /></Parameters></XtraReportsLayoutSerializer>',
  '<?xml version="1.0" encoding="utf-8" standalone="yes"?><XtraReportsLayoutSerializer SerializerVersion="1" Ref="1" ControlType="DevExpress.XtraReports.UI.XtraReport" Name="Kartela_Synoptikh" DisplayName="Συνοπτική Καρτέλα Πελάτη"><Parameters><Item1 Ref="2" Name="Stoixeia_Kwdikos" /><Item2 Ref="3" Name="Stoixeia_Epwnymia" /><Item3 Ref="4" Name="Stoixeia_AFM" /><Item4 Ref="5" Name="Stoixeia_Dieythinsh" /><Item5 Ref="6" Name="Analysh_Timologiwn" /><Item6 Ref="7" Name="Analysh_Deltiwn_Apostolhs" /><Item7 Ref="8" Name="Analysh_Apodeiksewn_Eisprakshs" /><Item8 Ref="9" Name="Analysh_Loipwn_Kinhsewn" /><Item9 Ref="10" Name="Analysh_Kentriko" /><Item10 Ref="11" Name="Analysh_Ypokatasthmata" /><Item11 Ref="12" Name="Hm_Apo" /><Item12 Ref="13" Name="Hm_Ews" /><Item13 Ref="14" Name="Hm_Ekdoshs" /><Item14 Ref="15" Name="Orio_Pistwshs" /><Item15 Ref="16" Name="Tropos_Eisprakshs" /><Item16 Ref="17" Name="Footer_Kathara_Periodou" /><Item17 Ref="18" Name="Footer_FPA_Periodou" /><Item18 Ref="19" Name="Footer_Xrewseis_Periodou" /><Item19 Ref="20" Name="Footer_Pistwseis_Periodou" /><Item20 Ref="21" Name="Footer_Ypoloipo_Apo_Metafora_Enabled" /><Item21 Ref="22" Name="Footer_Ypoloipo_Apo_Metafora" /><Item22 Ref="23" Name="Footer_Ypoloipo_Periodou" /><Item23 Ref="24" Name="Footer_Ypoloipo_Synolo" /></Parameters></XtraReportsLayoutSerializer>');

/* Label data table offered by Settings_Labels: the customers' table of the ERP database, named as the */
/* program's queries name it ([PEG_DB] is replaced when the label's fields are read). */
INSERT IGNORE INTO m0_labels_types (nr01, name, table_name) VALUES
  (1, 'Πελάτες', '[PEG_DB].a01');
