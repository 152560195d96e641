-- Stand-in for the DBService web service's per-year accounts catalog (ALLANIAAC, m_Constring): the
-- POS counters. CounterOpen opens a user's counter with its opening cash (fbOPEN_COUNTERS), POSNEW
-- and CounterClose find it (fvGetCounterOpen: ct_id, ct_amt), CounterClose closes it with the cash
-- counted by denomination (fbCLOSE_COUNTERS) and prints its summary (fvGetCounterSummary).
create table counters (
    ct_id bigserial primary key,
    ct_usr citext not null,
    ct_comp citext,
    ct_amt double precision default 0,
    ct_dt timestamp default now(),
    ct_cldt date,
    ct_clamt double precision,
    ct_closed integer default 0
);

create table counterdet (
    cd_ctid bigint not null references counters (ct_id),
    cd_sl integer,
    cd_des citext,
    cd_denom double precision,
    cd_qty double precision,
    cd_amt double precision
);
