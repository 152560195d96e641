-- Stand-in for the DBService web service: the columns Delivery Entry (DispatchUpdater,
-- Service.JobWork.vb: fvGetDispDet, UpdateDispdet) keeps on the sales bill besides sh_dmcod: who
-- delivered it (sh_dmid, DELMAS's id) and when (sh_dispdt). In a file of its own, named to load
-- after accounts.Sales.sql, which creates salhead (accounts.JobWork.sql loads before it).
alter table salhead add column sh_dmid bigint, add column sh_dispdt timestamp;
