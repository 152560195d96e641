-- Stand-in for the DBService web service: seed of the accounts catalog (ALLANIAAC).
-- The passwords are stored as the program's Module1.CryptEn(password, "") writes them when its
-- clock's second is 29: ADMIN / admin and CLERK / clerk.
insert into tbluser (usr_scode, usr_susername, usr_spassword, usr_typ, usr_sbrcode, usr_backdays, usr_editrate, usr_editvoucher, usr_showcost)
values ('1', 'ADMIN', '29' || chr(225) || '0' || chr(225) || '5626' || chr(225) || '23200' || chr(225) || '9483' || chr(225) || '6090' || chr(225) || '28710' || chr(225), 0, 'HO', 0, 1, 1, 1),
       ('2', 'CLERK', '29' || chr(225) || '0' || chr(225) || '5742' || chr(225) || '25056' || chr(225) || '8787' || chr(225) || '6612' || chr(225) || '27927' || chr(225), 2, 'HO', 0, 0, 0, 0);

insert into userrights (ur_usr, ur_typ, ur_val, ur_add, ur_edit, ur_delete, ur_disp)
values ('CLERK', 'FILE', 'Account Master', 1, 0, 0, 1),
       ('CLERK', 'FILE', 'Group Master', 0, 0, 0, 1);

insert into sysc (sy_rmk, sy_refmand, sy_minimumredeem, sy_samedayredeem, sy_cusloy, sy_cuspoint, sy_pointamt,
    sy_repinbill, sy_margper, sy_jpmcod, sy_supmust, sy_povalidity, sy_multicost, sy_spos, sy_capgc, sy_curassgc,
    sy_curliagc, sy_maxcashdisper, sy_maxcashdisamt, sy_cashdiscountinbill, sy_ll, sy_adhoc, sy_clstkcal,
    sy_cashgrp, sy_bccode, sy_discode, sy_opcode, sy_clcode, sy_pnlcode, sy_backdays, sy_mrpamt, sy_ps, sy_nl,
    sy_topmar, sy_tmpdir, sy_mul, sy_pl, sy_skp, sy_ska, sy_lock, sy_ls, sy_vnn, sy_ss, sy_cs, sy_acsd, sy_aced,
    sy_aclsd, sy_acled, sy_pro, sy_bracct, sy_branch, sy_bout, sy_pout, sy_god, sy_partno, sy_qrcode, sy_qtypos,
    sy_rouoff, sy_tax, sy_ba, sy_ca, sy_cd, sy_pr, sy_sa, sy_sd)
values (0, 0, 0, 0, 0, 0, 0,
    0, 0, '', 0, 0, 0, 0, 'CAP', 'CUA',
    'CUL', 0, 0, 0, 0, 0, 0,
    'CA', '', '', '', '', '', 0, 0, 0, 0,
    0, '/tmp', 'N', 0, '0', '0', '0', 0, '0', '0', '0', '2026-04-01', '2027-03-31',
    '2026-04-01', '2027-03-31', 0, 'N', 'HO', 'N', 'N', 0, 0, 0, 0,
    0, 0, 'BA', 'CASH', 'SC', 'PU', 'SA', 'SD');

insert into bunit (bu_cod, bu_nm) values (1, 'MAIN UNIT');

insert into brmas (br_cod, br_nm, br_ad1, br_ad2, br_pl, br_cashier, br_accod, br_stockcheck, br_gstn, br_skipfields, br_deftyp, br_bunit, br_prefix, br_jobno)
values ('HO', 'HEAD OFFICE', 'MAIN ROAD', '', 'TOWN', 0, 'CASH', 'N', '', 0, 0, 1, 'H', 0);

-- gr_typ as the Group Master lists it: 0 Asset, 1 Liability, 2 Income, 3 Expenditure.
insert into groupmas (gr_cod, gr_nm, gr_sn, gr_sf, gr_und, gr_typ) values
    ('CAP', 'CAPITAL', 1, 'CAPITAL', '', 1),
    ('CUA', 'CURRENT ASSETS', 2, 'CUR ASSETS', '', 0),
    ('CUL', 'CURRENT LIABILITIES', 3, 'CUR LIAB', '', 1),
    ('CA', 'CASH IN HAND', 4, 'CASH', 'CUA', 0),
    ('BA', 'BANK ACCOUNTS', 5, 'BANK', 'CUA', 0),
    ('SD', 'SUNDRY DEBTORS', 6, 'DEBTORS', 'CUA', 0),
    ('SC', 'SUNDRY CREDITORS', 7, 'CREDITORS', 'CUL', 1),
    ('SA', 'SALES ACCOUNTS', 8, 'SALES', '', 2),
    ('PU', 'PURCHASE ACCOUNTS', 9, 'PURCHASE', '', 3);

insert into acmas (ac_cod, ac_nm, ac_pl, ac_gc, ac_grid, ac_typ, ac_untyp, ac_maingc, ac_seq, ac_vat, ac_gstper, ac_cgstac, ac_sgstac, ac_igstac) values
    ('CASH', 'CASH ACCOUNT', 'TOWN', 'CA', 4, 1, 'CA', 'CUA', 1, 0, 0, '', '', ''),
    ('BANK1', 'CITY BANK', 'TOWN', 'BA', 5, 1, 'BA', 'CUA', 2, 0, 0, '', '', ''),
    ('C001', 'ALPHA STORES', 'TOWN', 'SD', 6, 1, 'SD', 'CUA', 3, 0, 0, '', '', ''),
    ('S001', 'BETA SUPPLIERS', 'TOWN', 'SC', 7, 1, 'SC', 'CUL', 4, 0, 0, '', '', ''),
    -- the account the bills' postings round off to (code COI, as the program's posting names it)
    ('COI', 'ROUND OFF', 'TOWN', 'SA', 8, 1, '', '', 5, 0, 0, '', '', ''),
    -- the account POS Billing's card payments post to (code C, as its card line names it)
    ('C', 'CARD', 'TOWN', 'BA', 5, 1, 'BA', 'CUA', 6, 0, 0, '', '', '');

insert into acaddress (ad_acid, ad_ad1, ad_ad2, ad_ad3, ad_bank, ad_branch, ad_stno, ad_cstno, ad_rc, ad_crllimit, ad_crp, ad_ph, ad_mail, ad_dis, ad_ftyp, ad_deatyp, ad_state)
select ac_id, 'MAIN ROAD', '', '', '', '', '', '', '', 0, 0, '', '', 0, 0, 0, '' from acmas;

insert into profit (pr_cod, pr_nm) values ('GEN', 'GENERAL');
insert into repmas (rm_cod, rm_nm) values ('R01', 'RAVI');
insert into narm (nm_cod, nm_nm) values ('N01', 'BEING CASH RECEIVED');
insert into commas (cm_cod, cm_nm) values ('GEN', 'GENERAL');
