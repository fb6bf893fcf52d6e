-- The tables that the diet approval page's data layer (src/Domain) reads and writes.
CREATE TABLE dietparameter (dpc_approvalwithoutdietgroup char(1) NOT NULL);
CREATE TABLE hospitalsettings (hon_inventorydecimal int NOT NULL, hon_decimal int NOT NULL, hoc_webimagepath text NOT NULL);
CREATE TABLE useroutlet (user_code text, outlet_code text, ho_code text, outlet_type text,
    PRIMARY KEY (user_code, outlet_code, ho_code, outlet_type));
CREATE TABLE patient (pt_no text PRIMARY KEY, ptc_ptname text NOT NULL, ptc_photo text NOT NULL DEFAULT '');
CREATE TABLE admission (ip_no text PRIMARY KEY, pt_no text NOT NULL REFERENCES patient, bdc_no text NOT NULL,
    outlet_code text NOT NULL, advance numeric(12, 2) NOT NULL DEFAULT 0, settled numeric(12, 2) NOT NULL DEFAULT 0,
    refund numeric(12, 2) NOT NULL DEFAULT 0);
CREATE TABLE dietgroup (dg_code text PRIMARY KEY, dgc_desc text NOT NULL);
CREATE TABLE supplytime (cs_code text PRIMARY KEY, csc_desc text NOT NULL);
CREATE TABLE diettype (dt_code text PRIMARY KEY, dtc_desc text NOT NULL);
CREATE TABLE fooditem (fi_code text PRIMARY KEY, fic_desc text NOT NULL);
CREATE TABLE dietbooking (db_slno serial PRIMARY KEY, ip_no text NOT NULL REFERENCES admission, dbd_date date NOT NULL,
    outlet_code text NOT NULL, dbc_dietchange char(1) NOT NULL DEFAULT 'N', dbc_diettype char(1) NOT NULL DEFAULT 'V',
    dbn_totalcalory numeric(10, 2) NOT NULL DEFAULT 0, dbc_remarks text NOT NULL DEFAULT '',
    dbc_stop char(1) NOT NULL DEFAULT 'N', dbc_approved char(1) NOT NULL DEFAULT 'N',
    dbc_cancel char(1) NOT NULL DEFAULT 'N', dbc_autorepeat char(1) NOT NULL DEFAULT 'N');
CREATE TABLE dietbookingdetail (dbd_slno serial PRIMARY KEY, db_slno int NOT NULL REFERENCES dietbooking,
    dg_code text REFERENCES dietgroup, cs_code text NOT NULL REFERENCES supplytime, dt_code text NOT NULL REFERENCES diettype,
    fi_code text NOT NULL REFERENCES fooditem, extra_item char(1) NOT NULL DEFAULT 'N', dbc_stop char(1) NOT NULL DEFAULT 'N',
    dcn_qty numeric(10, 2) NOT NULL);

INSERT INTO dietparameter VALUES ('N');
INSERT INTO hospitalsettings VALUES (2, 2, '../Img');
