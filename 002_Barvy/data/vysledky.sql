-- Barvy's results: the name, then one result per word of Test3 before konec.
CREATE TABLE gymnáziumTest3vysledky (Jmeno TEXT, skola TEXT, domov TEXT, kamarad TEXT);
