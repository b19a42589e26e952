-- DMap dialect database: the tables DialectDBEngineCore reads and writes, with sample rows.
-- build.sh makes out/DialectDatabase/DialectDB.mdb from it: sqlite3 DialectDB.mdb < DialectDB.sql
-- UAID holds A_District objectcodes; Contents holds media paths relative to this folder, with a
-- leading backslash, as the program writes them (it joins DBPath & Contents).

CREATE TABLE SWordTable (
    ID       INTEGER PRIMARY KEY,
    WordName TEXT NOT NULL UNIQUE
);
CREATE TABLE DWordTable (
    ID       INTEGER PRIMARY KEY,
    SWID     INTEGER NOT NULL REFERENCES SWordTable(ID),
    WordName TEXT NOT NULL UNIQUE,
    UsedFreq REAL NOT NULL DEFAULT 0
);
CREATE TABLE DWAreaTable (
    DWID INTEGER NOT NULL REFERENCES DWordTable(ID),
    UAID TEXT NOT NULL
);
CREATE TABLE DWSupInfTable (
    DWID     INTEGER NOT NULL REFERENCES DWordTable(ID),
    Contents TEXT NOT NULL
);

INSERT INTO SWordTable (ID, WordName) VALUES (1, '옥수수');
INSERT INTO SWordTable (ID, WordName) VALUES (2, '부추');
INSERT INTO SWordTable (ID, WordName) VALUES (3, '고구마');
INSERT INTO SWordTable (ID, WordName) VALUES (4, '가위');

INSERT INTO DWordTable (ID, SWID, WordName, UsedFreq) VALUES (1, 1, '강냉이', 0.45);
INSERT INTO DWordTable (ID, SWID, WordName, UsedFreq) VALUES (2, 1, '옥시기', 0.25);
INSERT INTO DWordTable (ID, SWID, WordName, UsedFreq) VALUES (3, 1, '옥수깽이', 0.2);
INSERT INTO DWordTable (ID, SWID, WordName, UsedFreq) VALUES (4, 1, '강낭대죽', 0.1);
INSERT INTO DWordTable (ID, SWID, WordName, UsedFreq) VALUES (5, 2, '정구지', 0.4);
INSERT INTO DWordTable (ID, SWID, WordName, UsedFreq) VALUES (6, 2, '솔', 0.3);
INSERT INTO DWordTable (ID, SWID, WordName, UsedFreq) VALUES (7, 2, '졸', 0.15);
INSERT INTO DWordTable (ID, SWID, WordName, UsedFreq) VALUES (8, 2, '세우리', 0.1);
INSERT INTO DWordTable (ID, SWID, WordName, UsedFreq) VALUES (9, 2, '부초', 0.05);
INSERT INTO DWordTable (ID, SWID, WordName, UsedFreq) VALUES (10, 3, '고구매', 0.35);
INSERT INTO DWordTable (ID, SWID, WordName, UsedFreq) VALUES (11, 3, '감자', 0.3);
INSERT INTO DWordTable (ID, SWID, WordName, UsedFreq) VALUES (12, 3, '감저', 0.15);
INSERT INTO DWordTable (ID, SWID, WordName, UsedFreq) VALUES (13, 3, '고매', 0.2);
INSERT INTO DWordTable (ID, SWID, WordName, UsedFreq) VALUES (14, 4, '가새', 0.5);
INSERT INTO DWordTable (ID, SWID, WordName, UsedFreq) VALUES (15, 4, '가시개', 0.2);
INSERT INTO DWordTable (ID, SWID, WordName, UsedFreq) VALUES (16, 4, '가우', 0.2);
INSERT INTO DWordTable (ID, SWID, WordName, UsedFreq) VALUES (17, 4, '강개', 0.1);

-- 옥수수: 안동(3501) uses both 강냉이 and 옥시기
INSERT INTO DWAreaTable (DWID, UAID) VALUES (1, '2101');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (1, '2201');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (1, '2301');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (1, '2401');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (1, '2501');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (1, '2601');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (1, '3101');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (1, '3201');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (1, '3501');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (2, '3301');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (2, '3501');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (2, '3801');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (3, '3401');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (3, '3601');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (3, '3701');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (4, '3901');
-- 부추: 청주(3301) uses both 정구지 and 졸; 부초 is used by no district
INSERT INTO DWAreaTable (DWID, UAID) VALUES (5, '3301');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (5, '3501');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (5, '3801');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (6, '3601');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (6, '3701');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (7, '3301');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (7, '3401');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (8, '3901');
-- 고구마
INSERT INTO DWAreaTable (DWID, UAID) VALUES (10, '2401');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (10, '2501');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (10, '3101');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (10, '3201');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (10, '3301');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (11, '3401');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (11, '3601');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (11, '3701');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (12, '3901');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (13, '3501');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (13, '3801');
-- 가위: 진주(3801) and 안동(3501) use both 가새 and 가시개
INSERT INTO DWAreaTable (DWID, UAID) VALUES (14, '2101');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (14, '2201');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (14, '3501');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (14, '3601');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (14, '3701');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (14, '3801');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (15, '3501');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (15, '3801');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (16, '2301');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (16, '2401');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (16, '2601');
INSERT INTO DWAreaTable (DWID, UAID) VALUES (17, '3901');

INSERT INTO DWSupInfTable (DWID, Contents) VALUES (1, '\media\oksusu.wav');
INSERT INTO DWSupInfTable (DWID, Contents) VALUES (2, '\media\oksusu.wav');
