-- Stand-in for the DBService web service's per-year inventory catalog (ALLANIAINV, m_InvConstring).
-- The inventory screens' tables go here, as their web methods come in.
create extension if not exists citext;
