CREATE TABLE Osoby (
    Id INTEGER PRIMARY KEY AUTOINCREMENT,
    Imię NVARCHAR(50),
    Nazwisko NVARCHAR(50) NOT NULL,
    Email NVARCHAR(100),
    Miasto NVARCHAR(50),
    Ulica NVARCHAR(50),
    NumerDomu NVARCHAR(10),
    NumerMieszkania NVARCHAR(10)
);

INSERT INTO Osoby (Imię, Nazwisko, Email, Miasto, Ulica, NumerDomu, NumerMieszkania) VALUES
    ('Anna', 'Nowak', 'anna.nowak@example.com', 'Kraków', 'Floriańska', '5', NULL),
    ('Piotr', 'Wiśniewski', 'piotr.wisniewski@example.com', 'Gdańsk', 'Długa', '40', '7'),
    ('Jan', 'Kowalski', 'jan.kowalski@example.com', 'Toruń', 'Szeroka', '12', '3');
