-- Tables of the culture and sensitivity result entry (PostgreSQL). Codes are text, as the page hands them.
CREATE TABLE hospital (ho_code varchar(10) PRIMARY KEY, hospitalname varchar(100) NOT NULL);
CREATE TABLE users (
    user_code varchar(10) PRIMARY KEY, user_name varchar(60) NOT NULL,
    ho_code varchar(10) NOT NULL REFERENCES hospital, lb_code varchar(10) NOT NULL);
CREATE TABLE user_rights (
    user_code varchar(10) REFERENCES users, module_code varchar(4), cmenu_uniqueid varchar(40),
    PRIMARY KEY (user_code, module_code, cmenu_uniqueid));
CREATE TABLE lab_parameter (
    ho_code varchar(10) REFERENCES hospital, lb_code varchar(10),
    worklist_required char(1) NOT NULL, sc_required char(1) NOT NULL, PRIMARY KEY (ho_code, lb_code));
CREATE TABLE lab_technician (lt_code varchar(10) PRIMARY KEY, ltc_desc varchar(60) NOT NULL, user_code varchar(10) REFERENCES users);

CREATE TABLE procedure (
    pd_code varchar(10) PRIMARY KEY, pdc_desc varchar(100) NOT NULL, pg_code varchar(10), pdc_testreptype char(1) NOT NULL);
CREATE TABLE specimen (sm_code varchar(10) PRIMARY KEY, smc_desc varchar(60) NOT NULL);
CREATE TABLE investigation (mi_code varchar(10) PRIMARY KEY, mic_desc varchar(60) NOT NULL);
CREATE TABLE organism (or_code varchar(10) PRIMARY KEY, orc_desc varchar(60) NOT NULL);
CREATE TABLE growth (gr_code varchar(10) PRIMARY KEY, grc_desc varchar(60) NOT NULL);
CREATE TABLE antibiotic (an_code varchar(10) PRIMARY KEY, anc_desc varchar(60) NOT NULL, anc_minimum numeric(5,1));

CREATE TABLE bill (
    bmc_slno varchar(12) PRIMARY KEY, bm_no varchar(20) NOT NULL, ho_code varchar(10) NOT NULL REFERENCES hospital,
    pt_no varchar(20) NOT NULL, sac_alias varchar(10), ptc_name varchar(100) NOT NULL, ptc_sex char(1) NOT NULL,
    ptn_yearage int, ptn_monthage int, ptn_dayage int, doc_name varchar(100),
    bmc_ipop char(1) NOT NULL, ttc_pttype varchar(2) NOT NULL DEFAULT 'GE', bmd_date timestamp NOT NULL, bmd_coll timestamp);
-- one row a test of a bill line; tsc_entered Y once a result is saved, tsc_checked Y approved / P provisional,
-- tsc_printed B blocked from printing
CREATE TABLE test_result (
    bmc_slno varchar(12) REFERENCES bill, bmc_cnt varchar(4), pd_code varchar(10) NOT NULL REFERENCES procedure,
    tsc_pdcodesub varchar(10) REFERENCES procedure, lb_code varchar(10) NOT NULL,
    smc_slno varchar(12), smc_date timestamp, tsc_worklistno varchar(12),
    tsc_entered char(1) NOT NULL DEFAULT 'N', tsc_checked char(1) NOT NULL DEFAULT 'N',
    tsc_resulthide char(1) NOT NULL DEFAULT 'N', tsc_printed char(1) NOT NULL DEFAULT 'N',
    PRIMARY KEY (bmc_slno, bmc_cnt, tsc_pdcodesub));

CREATE TABLE culture_result (
    mrc_slno serial PRIMARY KEY, bmc_slno varchar(12) NOT NULL, bmc_cnt varchar(4) NOT NULL, pd_code varchar(10) NOT NULL,
    mrc_labno varchar(10), mrc_site varchar(50), mrd_receipt date, mrd_colldate timestamp, mrd_date timestamp,
    sm_code varchar(10) REFERENCES specimen, mi_code varchar(10) REFERENCES investigation,
    clinical_detl varchar(2500), mrc_diagnosis varchar(2500), mrc_smear varchar(1000),
    centralline char(1), nosocomial char(1),
    or_code1 varchar(10) REFERENCES organism, or_code2 varchar(10) REFERENCES organism,
    or_code3 varchar(10) REFERENCES organism, or_code4 varchar(10) REFERENCES organism,
    gr_code1 varchar(10) REFERENCES growth, gr_code2 varchar(10) REFERENCES growth,
    gr_code3 varchar(10) REFERENCES growth, gr_code4 varchar(10) REFERENCES growth,
    mrc_opinion varchar(2000), mrc_done varchar(10) REFERENCES lab_technician, user_code varchar(10),
    FOREIGN KEY (bmc_slno, bmc_cnt, pd_code) REFERENCES test_result, UNIQUE (bmc_slno, bmc_cnt, pd_code));
CREATE TABLE culture_sensitivity (
    mrc_slno int REFERENCES culture_result, an_code varchar(10) REFERENCES antibiotic,
    mrc_mic1 varchar(6), mrc_mic2 varchar(6), mrc_mic3 varchar(6), mrc_mic4 varchar(6),
    mrc_sen1 varchar(3), mrc_sen2 varchar(3), mrc_sen3 varchar(3), mrc_sen4 varchar(3), mrc_sen5 varchar(3),
    mrn_zone1 int, mrn_zone2 int, mrn_zone3 int, mrn_zone4 int, PRIMARY KEY (mrc_slno, an_code));
CREATE TABLE culture_antibiotic_given (
    mrc_slno int REFERENCES culture_result, an_code varchar(10) REFERENCES antibiotic,
    doze varchar(20), duration varchar(20), PRIMARY KEY (mrc_slno, an_code));
