-- Catalog Sytebex_File of a database-server connection (stubs/DataEngine copies $(OutDir)/Sytebex_File.db for a new catalog): the same archive tables and seed rows as Prt.wsx.
.read Schema/Prt.wsx.sql
