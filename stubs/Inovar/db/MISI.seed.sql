-- Sample data of the school-management suite stand-in's MISI database: one school, a vocational,
-- a CEF and an adult-education (EFA) class, their students, teachers and figures. Dates follow the
-- day the database is created: the current school year (from September) and calendar year.

INSERT INTO T_CODIGOS_POSTAIS (Id, Concelho, Codigo, CP3, Localidade) VALUES
  (1, 'Braga', '4700', '320', 'Braga'),
  (2, 'Braga', '4710', '057', 'Braga'),
  (3, 'Barcelos', '4750', '286', 'Barcelos'),
  (4, 'Guimarães', '4800', '058', 'Guimarães'),
  (5, 'Lisboa', '1100', '053', 'Lisboa'),
  (6, 'Porto', '4000', '322', 'Porto');

INSERT INTO Nacionalidade_MISI (Pk_Nacionalidade, Nacionalidade) VALUES
  (1, 'Portuguesa'),
  (2, 'Brasileira'),
  (3, 'Ucraniana');

