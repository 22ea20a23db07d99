CREATE TABLE ListaOsob (
    Id INTEGER PRIMARY KEY,
    Imię NVARCHAR(50) NOT NULL,
    Nazwisko NVARCHAR(50) NOT NULL,
    NumerTelefonu INT NOT NULL,
    Wiek INT NOT NULL
);

CREATE TABLE Rozmowy (
    IdRozmowy INTEGER PRIMARY KEY,
    Id INT NOT NULL REFERENCES ListaOsob (Id),
    Data DATETIME NOT NULL,
    CzasTrwania INT NOT NULL,
    Rozmowca NVARCHAR(50) NOT NULL
);

INSERT INTO ListaOsob (Id, Imię, Nazwisko, NumerTelefonu, Wiek) VALUES
    (1, 'Bob', 'Parr', 7272024, 39),
    (2, 'Helena', 'Parr', 7272025, 40),
    (3, 'Wiola', 'Parr', 7272022, 14),
    (4, 'Maks', 'Parr', 7272021, 11),
    (5, 'Jack-Jack', 'Parr', 7272023, 1);

INSERT INTO Rozmowy (Id, Data, CzasTrwania, Rozmowca) VALUES
    (1, '2012-03-01 10:00:00', 15, 'Lucjusz Best'),
    (1, '2012-03-02 18:30:00', 5, 'Edna Mode'),
    (2, '2012-03-03 12:00:00', 10, 'Edna Mode'),
    (2, '2012-03-04 20:15:00', 25, 'Mirage');

CREATE PROCEDURE ListaOsobPelnoletnich AS
    SELECT Id, Imię, Nazwisko, NumerTelefonu, Wiek FROM ListaOsob WHERE Wiek >= 18;

CREATE PROCEDURE AktualizujWiek AS
    UPDATE ListaOsob SET Wiek = Wiek + 1;
