-- Stand-in for the DBService web service: the tables and columns of the users' ledger locks, the
-- settings screens and the year-end tools (Service.Users.vb, Service.Settings.vb), loaded after
-- accounts.sql.

-- Accounts locked for a user (UserMas's grid: fbADD_LEDLOCK, fvGetLEDLOCK, CheckLocked).
create table ledlock (
    ll_usr citext references tbluser (usr_susername) on delete cascade,
    ll_sn int,
    ll_accod citext,
    ll_acid int,
    primary key (ll_usr, ll_accod)
);

-- Settings columns that Settings (CSY_PRINTER) and LedgerClosing (SY_OP) write.
alter table sysc add column sy_printer citext;
alter table sysc add column sy_op float8;
