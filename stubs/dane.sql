-- Sample data for the stand-in ERP database.
INSERT INTO cdn.Magazyny VALUES (1, 'MAG', 0), (2, 'SKLEP', 0);

-- 302 FS, 307 PZ; FS/2/2026 is in the buffer
INSERT INTO cdn.TraNag VALUES
    (1, 302, 'FS/1/2026', '2026-11-02', 1, 0, 'Firma Alfa', 'Kraków', 100.00, 123.00, 'PLN'),
    (2, 302, 'FS/2/2026', '2026-11-03', 1, 1, 'Firma Beta', 'Gdańsk', 50.00, 61.50, 'PLN'),
    (3, 307, 'PZ/1/2026', '2026-11-04', 2, 0, 'Hurtownia Gamma', 'Poznań', 200.00, 246.00, 'PLN');

INSERT INTO cdn.TraElem VALUES
    (1, 1, 1, 'KABEL', 'Kabel miedziany 2m', 10, 'szt'),
    (2, 1, 2, 'WTYK', 'Wtyk sieciowy', 4, 'szt'),
    (3, 2, 1, 'KABEL', 'Kabel miedziany 2m', 5, 'szt'),
    (4, 3, 1, 'RURA', 'Rura stalowa', 12, 'm');

INSERT INTO cdn.DefAtrybuty VALUES (1, 'ZALACZNIK'), (2, 'KOLOR');

INSERT INTO cdn.SrsZlecenia VALUES
    (1, 'SRS/1/2026', '2026-11-05', 1, 0, 'Firma Alfa', 'Kraków', 300.00, 369.00, 'PLN');
INSERT INTO cdn.SrsCzynnosci VALUES (1, 1, 1, 'NAPRAWA', 'Naprawa urządzenia', 1, 'usł');
INSERT INTO cdn.SrsCzesci VALUES (2, 1, 1, 'FILTR', 'Filtr powietrza', 2, 'szt');

-- Lines 1 and 3 and the activity have an attachment; line 2 and the part have another attribute only.
INSERT INTO cdn.TraElemAtr (TrA_TrEId, TrA_DokId, TrA_DokTyp, TrA_DeAId, TrA_Kod, TrA_Wartosc) VALUES
    (1, NULL, NULL, 1, 'ZALACZNIK', '/srv/zalaczniki/FS_1_2026_kabel.pdf'),
    (2, NULL, NULL, 2, 'KOLOR', 'czarny'),
    (3, NULL, NULL, 1, 'ZALACZNIK', '/srv/zalaczniki/FS_2_2026_kabel.pdf'),
    (NULL, 1, 902, 1, 'ZALACZNIK', '/srv/zalaczniki/SRS_1_2026_naprawa.pdf'),
    (NULL, 2, 901, 2, 'KOLOR', 'biały');
