-- Stand-in for the DBService web service: the document store behind UploadFile and GetDocument
-- (Service.Masters.vb). Those two methods are given no connection string, so the files they keep
-- under a company's document folder (firmmas.fm_docufolder) live in the master catalog, keyed by
-- the path the program names.
create table docfile (
    df_name citext primary key,
    df_data bytea
);
