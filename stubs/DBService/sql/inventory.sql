-- Stand-in for the DBService web service's per-year inventory catalog (ALLANIAINV, m_InvConstring).
-- The inventory screens' tables are in inventory.<module>.sql, which start.sh loads after this file.
create extension if not exists citext;
