CREATE TABLE Modelli (
    Codice INTEGER,
    Descrizione TEXT,
    "Core H" DOUBLE,
    "Core W" DOUBLE,
    Joint TEXT,
    "Aux 1" INTEGER,
    "Aux 2" INTEGER,
    "Aux 3" INTEGER,
    "Aux 4" INTEGER
);
