-- Stand-in for the DBService web service's company/user master catalog (ALLANIAMAS in the
-- connection string the program builds as m_UConstring): companies (FM_ columns, read by
-- fvGetUnitDet), their years (yr_ columns, read by fvGetYear) and the master users (fvGetMasUser).
create extension if not exists citext;

create table firmmas (
    fm_code int primary key,
    fm_nm citext,
    fm_add citext,
    fm_curname citext,
    fm_cursym citext,
    fm_decpos int,
    fm_url citext,
    fm_user citext,
    inv int,
    fm_docufolder citext,
    fm_incl int,
    fm_mucod int
);

create table yearmas (
    yr_slno int primary key,
    yr_code int references firmmas (fm_code),
    yr_year citext,
    yr_server citext,
    yr_database citext,
    yr_pwd citext,
    yr_reportfolder citext,
    i_data citext,
    yr_localserver citext,
    yr_localacbase citext,
    yr_localidbase citext,
    yr_localpwd citext
);

create table masuser (
    mu_cod int primary key,
    mu_name citext unique,
    mu_pwd citext
);
