-- Stand-in for the DBService web service's per-year accounts catalog (ALLANIAAC, m_Constring): the
-- PDC setting (PDCSetting, ClassPDCFn; the PDC screens' bank search ModuleSrch.m_SrchPDCINSET and
-- m_SrchPDCOUTSET). For each bank pd_bnkcod, the account that holds the post-dated cheques
-- received (pd_pdcincod) and issued (pd_pdcoutcod) until they are realised into the bank.
create table pdcset (
    pd_bnkcod citext primary key,
    pd_bnkid bigint,
    pd_pdcincod citext,
    pd_pdcinid bigint,
    pd_pdcoutcod citext,
    pd_pdcoutid bigint
);
