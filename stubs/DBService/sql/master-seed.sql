-- Stand-in for the DBService web service: seed of the master catalog (ALLANIAMAS).
insert into masuser (mu_cod, mu_name, mu_pwd) values (1, 'MASTER', 'master');

insert into firmmas (fm_code, fm_nm, fm_add, fm_curname, fm_cursym, fm_decpos, fm_url, fm_user, inv, fm_docufolder, fm_incl, fm_mucod)
values (1, 'DEMO TRADERS', 'MAIN ROAD', 'RUPEES', 'Rs', 2, '', 'NO', 0, '', 0, 1);

insert into yearmas (yr_slno, yr_code, yr_year, yr_server, yr_database, yr_pwd, yr_reportfolder, i_data, yr_localserver, yr_localacbase, yr_localidbase, yr_localpwd)
values (1, 1, '2026-2027', '127.0.0.1', 'ALLANIAAC', 'allania', '', 'ALLANIAINV', '127.0.0.1', 'ALLANIAAC', 'ALLANIAINV', 'allania');
