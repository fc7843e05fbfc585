-- The tables the member-data screen reads. apl_stt_ymd/apl_tmt_ymd are yyyymmdd numbers,
-- RcdAplSttYmd/RcdAplTmtYmd yyyymmdd text; codes are text.
CREATE TABLE T070MemberDic (
  com_member_id TEXT, com_pc_id TEXT, apl_stt_ymd INTEGER, apl_tmt_ymd INTEGER,
  pc_discrm_cd TEXT, trd_stop_kbn TEXT, platform_id TEXT, db_sbt TEXT, env_kbn TEXT,
  acd_status_lbk_xst TEXT, tel_dic_use_kbn TEXT, mlt_add_mode_kbn TEXT, cst_xst TEXT,
  cst_biko TEXT, toroku_ymd TEXT, koshin_ymd TEXT, koshin_login_group_id TEXT,
  koshin_login_user_id TEXT);
CREATE TABLE T060LPMemberTmlIfm (
  LblPrtMemberNum TEXT, ClientPslCptIds TEXT, ClientPslCptNme TEXT,
  RcdAplSttYmd TEXT, RcdAplTmtYmd TEXT);
CREATE TABLE T070MemberFarDic (
  com_member_id TEXT, com_pc_id TEXT, far_mot_cd TEXT, mot_far_nm TEXT,
  apl_stt_ymd INTEGER, apl_tmt_ymd INTEGER);
CREATE TABLE T070MemberFarPdtDic (
  com_member_id TEXT, com_pc_id TEXT, far_mot_cd TEXT, kamotsu_sho_cd TEXT,
  ent_cod TEXT, bes_cod TEXT, dep001_cod TEXT, dep002_cod TEXT,
  apl_stt_ymd INTEGER, apl_tmt_ymd INTEGER);
CREATE TABLE T070CodMst (
  syscode1 TEXT, code_no TEXT, code_nm TEXT, code_ryaku_nm TEXT);
CREATE TABLE T070MemberLinDic (
  com_member_id TEXT, com_pc_id TEXT, login_user_id TEXT, apl_stt_ymd INTEGER,
  apl_tmt_ymd INTEGER, login_user_nm TEXT, far_mot_cd TEXT, siten_ren_kahi_kbn TEXT,
  syu_print_kahi_kbn TEXT, toroku_ymd TEXT, koshin_ymd TEXT, koshin_login_group_id TEXT,
  koshin_login_user_id TEXT);
CREATE TABLE T070MemberBchShpLnkageDic (
  com_member_id TEXT, com_pc_id TEXT, login_user_id TEXT, lin_shop_cop_cd TEXT,
  lin_shop_cd TEXT, lin_shop_nm TEXT, biz32_a TEXT, biz32_b TEXT, biz32_c TEXT,
  biz32_d TEXT, biz32_e TEXT, apl_stt_ymd INTEGER, apl_tmt_ymd INTEGER);
CREATE TABLE T070MemberHndlngPlcLnkageDic (
  com_member_id TEXT, com_pc_id TEXT, login_user_id TEXT, syu_com_member_id TEXT,
  syu_com_pc_id TEXT, syu_login_user_id TEXT, syu_com_member_nm TEXT, syu_login_user_nm TEXT,
  apl_stt_ymd INTEGER, apl_tmt_ymd INTEGER, toroku_ymd TEXT, koshin_ymd TEXT,
  koshin_login_group_id TEXT, koshin_login_user_id TEXT, ScrLstDspOrdNum INTEGER);
