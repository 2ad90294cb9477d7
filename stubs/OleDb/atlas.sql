-- The atlas tables of tjAtlas (Ruta.DatosAtlas/0.dat).
CREATE TABLE Planos (Codigo INTEGER PRIMARY KEY, Nombre TEXT, CodCapitulo INTEGER, Imagen TEXT);
CREATE TABLE Coordenadas1 (CodigoPlano INTEGER, NombreLugar TEXT, PosX INTEGER, PosY INTEGER);
CREATE TABLE capitulos (codigo INTEGER PRIMARY KEY, datos TEXT);
