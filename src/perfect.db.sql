-- perfect.db: the SQLite tables the program reads through System.Data.SQLite (X.DBConnection): plan
-- factors for the surrender, loan and bonus calculations. Made from the program's own statements.

CREATE TABLE PS_GSVFact (
    GSVBonuFact REAL,
    GSVFact REAL,
    Modes TEXT COLLATE NOCASE,
    PlanNumb TEXT COLLATE NOCASE,
    PoliTerm INTEGER,
    PoliYear INTEGER
);
CREATE TABLE PS_LoanFact (
    EndPoliTerm INTEGER,
    FactInforce REAL,
    PlanNumb TEXT COLLATE NOCASE,
    StarPoliTerm INTEGER
);
CREATE TABLE PS_PlanMast (
    PlanNumb TEXT COLLATE NOCASE,
    YlyBonuCode TEXT COLLATE NOCASE
);
CREATE TABLE PS_SurrValu9 (
    Duration INTEGER,
    Factor REAL,
    PlanNumb TEXT COLLATE NOCASE,
    PPT INTEGER
);
CREATE TABLE PS_YlyBonuRate (
    BonuRate REAL,
    EndPremTerm INTEGER,
    EndTerm INTEGER,
    StarPremTerm INTEGER,
    StarTerm INTEGER,
    YlyBonuCode TEXT COLLATE NOCASE
);
