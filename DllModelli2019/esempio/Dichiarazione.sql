-- Dati dell'esempio: una dichiarazione INTRA-1 di marzo 2019 (ID 1) con righe in ogni sezione.
-- Si carica dopo lo script del programma, Intrastat2019/src/Intrastat2019.sql.
INSERT INTO M_INTRA_FRONTESPIZIO (ID, CodiceAna, RagioneSociale, Nome, PartitaIVASigla, PartitaIVA, Persona,
    DelegatoRagioneSociale, DelegatoPartitaIVA, TIPO, ANNO, PERIODICITA, PERIODO, CONTENUTOELENCHI, CASIPARTICOLARI,
    NRIGHE1, AMMONTARERIGHE1, NRIGHE2, AMMONTARERIGHE2, NRIGHE3, AMMONTARERIGHE3, NRIGHE4, AMMONTARERIGHE4, NRIFERIMENTO)
VALUES (1, '1', 'AZIENDA DI PROVA SRL', '', 'IT', '12345678903', 0, '', '', 'C', '19', 'M', '03', '', '',
    2, 2500, 1, 300, 1, 1200, 1, 800, 0);
INSERT INTO M_INTRA_1_BIS VALUES (1, '1', '19', 'M', '03', 1, 'DE', '123456789', 1500, '1', '84713000', 120, 0, 1500, 'E', 3, 'DE', 'MI', '');
INSERT INTO M_INTRA_1_BIS VALUES (1, '1', '19', 'M', '03', 2, 'FR', '12345678901', 1000, '1', '85176200', 35, 0, 1000, 'E', 3, 'FR', 'MI', '');
INSERT INTO M_INTRA_1_TER VALUES (1, '1', '19', 'M', '03', 1, '02', '', '19', 'DE', '123456789', '-', 300, '1', '84713000', 300);
INSERT INTO M_INTRA_1_QUATER VALUES (1, '1', '19', 'M', '03', 1, 'ES', 'B12345678', 1200, '2019/15', '2019-03-10', '620100', 'I', 'B', 'ES');
INSERT INTO M_INTRA_1_QUINQUIES VALUES (1, '1', '19', 'M', '03', 1, 18100, '19', '123456', '1', 'ES', 'B12345678', 800, '2019/15',
    '2019-03-10', '620100', 'I', 'B', 'ES');
