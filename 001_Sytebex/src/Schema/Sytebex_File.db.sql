-- Catalog Sytebex_File of a database-server connection (stubs/DataEngine copies $(OutDir)/Sytebex_File.db for a new catalog): the archive tables of Prt.wsx at version 119, with no archive yet (NuovoArchivio adds them from code 1).
.read Schema/Prt.wsx.sql
DELETE FROM a_Archivi;
