-- The reports file Informes.accdb beside the program, made by the start when it is missing.

-- 014_BaseRestaurarCopiaSeguridad: the first row gives the disk (list2) and processor (list1)
-- values; with no row both stay empty.
CREATE TABLE listadostemporal (list1 TEXT(255), list2 TEXT(255));
