-- Barvy's word list: Form1 shows the words in order; the last row, konec, ends the word stage.
CREATE TABLE Test3 (Slovo TEXT);
INSERT INTO Test3 VALUES ('škola');
INSERT INTO Test3 VALUES ('domov');
INSERT INTO Test3 VALUES ('kamarád');
INSERT INTO Test3 VALUES ('konec');
