-- Schema of the program's spectral library files (QuavaLia.accdb, SelladexFtir.accdb, SelladexSphere.accdb and the
-- template LibraryTemplate.accdbX), which are SQLite files read and written through the ADODB stand-in
-- (stubs/ADODB). database.targets makes the files from this schema beside PelvoVex.exe when they are missing.
--
-- Column types as the program reads them through ADODB: AutoNumber = INTEGER PRIMARY KEY, Long = INT,
-- Integer = SMALLINT, Double = DOUBLE, Text/Memo = TEXT (COLLATE NOCASE: Access compares and sorts text without
-- regard to case), Yes/No = YESNO holding -1/0 as Access does (a Null written to it becomes No, as in Access).
-- The saved queries of the Access files are views; RamanView2 takes writes to RamanSpectras by an INSTEAD OF trigger.

PRAGMA foreign_keys = OFF;

-- Library spectra: one row per sample; spectrum 1 = PL/broad (BS) or FTIR/UV-Vis-NIR, spectrum 2 = Raman.
CREATE TABLE RamanSpectras (
    id INTEGER PRIMARY KEY,
    Published YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    Gem TEXT COLLATE NOCASE,
    Species TEXT COLLATE NOCASE,
    Type INT,                                   -- RamanGemTypes.id
    Color TEXT COLLATE NOCASE,
    WeightCt DOUBLE,
    Size TEXT COLLATE NOCASE,
    GemMemo TEXT COLLATE NOCASE,
    SpectraMemo TEXT COLLATE NOCASE,
    SpectraMemo2 TEXT COLLATE NOCASE,
    Locality TEXT COLLATE NOCASE,
    SynthetisationMethod TEXT COLLATE NOCASE,
    Treatments TEXT COLLATE NOCASE,
    Image TEXT COLLATE NOCASE,
    Spectrometer INT,                           -- RamanSpectrometers.id
    IntegrationTime INT,
    Averages INT,
    Temperature TEXT COLLATE NOCASE,
    Spectra1File TEXT COLLATE NOCASE,
    Spectrometer2 INT,                          -- RamanSpectrometers.id
    IntegrationTime2 INT,
    Averages2 INT,
    Temperature2 TEXT COLLATE NOCASE,
    Spectra2File TEXT COLLATE NOCASE,
    Spectra1RRUFFReference1 TEXT COLLATE NOCASE,
    Spectra1RRUFFReference2 TEXT COLLATE NOCASE,
    Spectra1RRUFFReference3 TEXT COLLATE NOCASE,
    DBID INT,                                   -- DBID.DBID: 0..2 Raman/PL, 100..999 FTIR, 1000..1999 UV-Vis-NIR
    Laser DOUBLE,
    Laser2 DOUBLE,
    IntCorr YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    IntCorr2 YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    SavGol YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    SavGol2 YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    BoxCar INT,
    BoxCar2 INT,
    Res TEXT COLLATE NOCASE,
    Res2 TEXT COLLATE NOCASE,
    SampleNo TEXT COLLATE NOCASE,
    SpectrumType TEXT COLLATE NOCASE,           -- RAM, RAW, ABS, TRA, FTA, FTT, FTS
    OwnerID TEXT COLLATE NOCASE,
    [Open] TEXT COLLATE NOCASE,
    [M%] SMALLINT,                              -- match of the last Raman search
    [M%BS] INT                                  -- match of the last PL/FTIR/UV-Vis-NIR search
);

-- Spectrum points: RamanData = spectrum 2 (Raman), RamanDataBS = spectrum 1.
CREATE TABLE RamanData (
    ID INTEGER PRIMARY KEY,
    SpectrumID INT,
    WaveNumber DOUBLE,
    [Count] DOUBLE
);
CREATE INDEX RamanData_SpectrumID ON RamanData (SpectrumID);

CREATE TABLE RamanDataBS (
    ID INTEGER PRIMARY KEY,
    SpectrumID INT,
    WaveNumber DOUBLE,
    [Count] DOUBLE
);
CREATE INDEX RamanDataBS_SpectrumID ON RamanDataBS (SpectrumID);

-- Search points of the library spectra (AU = scaled value, AUPrev = the value one step before).
CREATE TABLE RamanSearchData (
    ID INTEGER PRIMARY KEY,
    SpectrumID INT,
    WaveNumber DOUBLE,
    AU DOUBLE,
    AUPrev DOUBLE
);
CREATE INDEX RamanSearchData_SpectrumID ON RamanSearchData (SpectrumID);

CREATE TABLE RamanSearchDataBS (
    ID INTEGER PRIMARY KEY,
    SpectrumID INT,
    WaveNumber DOUBLE,
    AU DOUBLE,
    AUPrev DOUBLE
);
CREATE INDEX RamanSearchDataBS_SpectrumID ON RamanSearchDataBS (SpectrumID);

-- The sample's search points: one row per whole wavenumber (ID), filled by the search before the views are read.
CREATE TABLE RamanSearchDataTemp (
    ID INTEGER PRIMARY KEY,
    AU DOUBLE,
    AUPrev DOUBLE
);

CREATE TABLE RamanGemTypes (
    id INTEGER PRIMARY KEY,
    TypeClassification TEXT COLLATE NOCASE,
    Description TEXT COLLATE NOCASE,
    ShowOrder INT
);

CREATE TABLE RamanSpectrometers (
    id INTEGER PRIMARY KEY,
    SpectrometerName TEXT COLLATE NOCASE,
    Slit INT,
    RangeMin INT,
    RangeMax INT,
    FWHMMercuryNm DOUBLE,
    FWHMMercuryCm1 INT,
    LaserWavelenght INT,
    LaserPowermW INT,
    ObjectiveZoom INT,
    Grid INT
);

-- Sub-libraries: [Group] 0 = Raman/PL (the PL combo index is the DBID), 100 = FTIR, 1000 = UV-Vis-NIR.
CREATE TABLE DBID (
    id INTEGER PRIMARY KEY,
    DBID INT,
    DBIDName TEXT COLLATE NOCASE,
    [Group] INT,
    Published YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);

-- Special applications of a sub-library (SubRoutine = the Scan method the application runs).
CREATE TABLE DBID_Applications (
    ID INTEGER PRIMARY KEY,
    DB INT,
    ApplicationName TEXT COLLATE NOCASE,
    ReqSpectrumType INT,
    SubRoutine TEXT COLLATE NOCASE,
    SortOrder INT,
    Published YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);

-- Reference spectra drawn by an application (Color as HTML colour text), and their points.
CREATE TABLE ApplicationSpectra (
    ID INTEGER PRIMARY KEY,
    ApplicationID INT,
    Color TEXT COLLATE NOCASE,
    DisplayOrder INT,
    Offset DOUBLE,
    Annotation TEXT COLLATE NOCASE
);

CREATE TABLE ApplicationData (
    ID INTEGER PRIMARY KEY,
    ApplicationSpectraID INT,
    WaveNumber DOUBLE,
    [Count] DOUBLE
);

-- Library version (first row; 0 asks for a library update, 50 or more enables the special applications).
CREATE TABLE DBVer (
    ID INTEGER PRIMARY KEY,
    Version INT,
    RamanCount INT,
    PLCount INT,
    FTIRCount INT,
    UVNCount INT
);

-- Diamond colour master sets.
CREATE TABLE MS (
    ID INTEGER PRIMARY KEY,
    SetName TEXT COLLATE NOCASE,
    ShowOrder INT,
    Active YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    DefaultNormalizeMin DOUBLE DEFAULT 0,
    DefaultNormalizeMax DOUBLE DEFAULT 0,
    DefaultTrimMin DOUBLE DEFAULT 0,
    DefaultTrimMax DOUBLE DEFAULT 0,
    UseSavGol YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);

CREATE TABLE MSStones (
    ID INTEGER PRIMARY KEY,
    SetID INT,
    ShowOrder INT,
    Stone TEXT COLLATE NOCASE,
    Position TEXT COLLATE NOCASE,
    Weight DOUBLE
);

CREATE TABLE MSData (
    ID INTEGER PRIMARY KEY,
    MSStonesID INT,
    Wavelength DOUBLE,
    Abs DOUBLE
);

-- Polymer/oil identification by Raman peaks: Polymers lists the substances, PolymersPeakList their peaks
-- (ID = Polymers.ID, Peak in cm-1), PolymersTemp the sample's peaks and PolymersTemp2 the points scored.
CREATE TABLE Polymers (
    ID INTEGER PRIMARY KEY,
    Substance TEXT COLLATE NOCASE,
    Origin TEXT COLLATE NOCASE,
    Type TEXT COLLATE NOCASE
);

CREATE TABLE PolymersPeakList (
    ID INT,
    Peak DOUBLE
);

CREATE TABLE PolymersTemp (
    Peak DOUBLE
);

CREATE TABLE PolymersTemp2 (
    PolymerID INT,
    Points INT
);

-- Saved queries ------------------------------------------------------------------------------------------------

CREATE VIEW RamanView1 AS
SELECT r.id, r.Gem, r.Species, r.Type, r.Color, r.WeightCt, r.GemMemo, r.Locality, r.SynthetisationMethod,
       r.Spectrometer, r.Image, r.Spectra1File, r.SpectraMemo, r.Spectra1RRUFFReference1, r.Spectra1RRUFFReference2,
       r.Spectra1RRUFFReference3, g.TypeClassification, s.SpectrometerName, s.Slit, s.RangeMin, s.RangeMax,
       s.FWHMMercuryNm, s.LaserWavelenght, s.LaserPowermW, s.ObjectiveZoom, r.Published, r.Treatments, s.Grid,
       r.Temperature, r.IntegrationTime, r.Spectra2File, s.FWHMMercuryCm1, r.Averages
FROM RamanSpectras r
LEFT JOIN RamanGemTypes g ON g.id = r.Type
LEFT JOIN RamanSpectrometers s ON s.id = r.Spectrometer;

-- Every RamanSpectras column, its type and the spectrometers of spectrum 1 and 2.
CREATE VIEW RamanView2 AS
SELECT r.*, g.TypeClassification, g.Description,
       s1.SpectrometerName, s1.Slit, s1.RangeMin, s1.RangeMax, s1.FWHMMercuryNm, s1.FWHMMercuryCm1,
       s1.LaserWavelenght, s1.LaserPowermW, s1.ObjectiveZoom, s1.Grid,
       s2.SpectrometerName AS SpectrometerName2, s2.Slit AS Slit2, s2.RangeMin AS RangeMin2, s2.RangeMax AS RangeMax2,
       s2.FWHMMercuryNm AS FWHMMercuryNm2, s2.FWHMMercuryCm1 AS FWHMMercuryCm12, s2.LaserWavelenght AS LaserWavelenght2,
       s2.LaserPowermW AS LaserPowermW2, s2.ObjectiveZoom AS ObjectiveZoom2, s2.Grid AS Grid2
FROM RamanSpectras r
LEFT JOIN RamanGemTypes g ON g.id = r.Type
LEFT JOIN RamanSpectrometers s1 ON s1.id = r.Spectrometer
LEFT JOIN RamanSpectrometers s2 ON s2.id = r.Spectrometer2;

CREATE TRIGGER RamanView2_Update INSTEAD OF UPDATE ON RamanView2
BEGIN
    UPDATE RamanSpectras SET
        Published = NEW.Published, Gem = NEW.Gem, Species = NEW.Species, Type = NEW.Type, Color = NEW.Color,
        WeightCt = NEW.WeightCt, Size = NEW.Size, GemMemo = NEW.GemMemo, SpectraMemo = NEW.SpectraMemo,
        SpectraMemo2 = NEW.SpectraMemo2, Locality = NEW.Locality, SynthetisationMethod = NEW.SynthetisationMethod,
        Treatments = NEW.Treatments, Image = NEW.Image, Spectrometer = NEW.Spectrometer,
        IntegrationTime = NEW.IntegrationTime, Averages = NEW.Averages, Temperature = NEW.Temperature,
        Spectra1File = NEW.Spectra1File, Spectrometer2 = NEW.Spectrometer2, IntegrationTime2 = NEW.IntegrationTime2,
        Averages2 = NEW.Averages2, Temperature2 = NEW.Temperature2, Spectra2File = NEW.Spectra2File,
        Spectra1RRUFFReference1 = NEW.Spectra1RRUFFReference1, Spectra1RRUFFReference2 = NEW.Spectra1RRUFFReference2,
        Spectra1RRUFFReference3 = NEW.Spectra1RRUFFReference3, DBID = NEW.DBID, Laser = NEW.Laser, Laser2 = NEW.Laser2,
        IntCorr = NEW.IntCorr, IntCorr2 = NEW.IntCorr2, SavGol = NEW.SavGol, SavGol2 = NEW.SavGol2,
        BoxCar = NEW.BoxCar, BoxCar2 = NEW.BoxCar2, Res = NEW.Res, Res2 = NEW.Res2, SampleNo = NEW.SampleNo,
        SpectrumType = NEW.SpectrumType, OwnerID = NEW.OwnerID, [Open] = NEW.[Open], [M%] = NEW.[M%], [M%BS] = NEW.[M%BS]
    WHERE id = OLD.id;
END;

CREATE VIEW ViewManagLibRaman1 AS
SELECT r.id AS ID, r.Gem, r.Color, r.Type, g.TypeClassification, r.SampleNo, r.DBID, d.[Group]
FROM RamanSpectras r
LEFT JOIN RamanGemTypes g ON g.id = r.Type
LEFT JOIN DBID d ON d.DBID = r.DBID;

-- Raman library list (spectrum 2). Expr1 = gem and colour, Ref = the RRUFF reference.
CREATE VIEW List1 AS
SELECT r.id, TRIM(IFNULL(r.Gem, '') || IFNULL(', ' || r.Color, ''), ', ') AS Expr1, r.[M%], r.[Open], r.Spectra2File,
       r.Published, r.Spectra1RRUFFReference1 AS Ref, r.DBID
FROM RamanSpectras r
WHERE r.Spectra2File <> '';

-- PL/FTIR/UV-Vis-NIR library list (spectrum 1). Expr2 = gem, type and colour.
CREATE VIEW List2 AS
SELECT r.id, r.[Open], TRIM(IFNULL(r.Gem, '') || IFNULL(', ' || r.Color, ''), ', ') AS Expr1, r.Spectra1File,
       r.Published, r.Spectra1RRUFFReference1 AS Ref, r.[M%BS], r.DBID,
       TRIM(IFNULL(r.Gem, '') || IFNULL(', ' || g.TypeClassification, '') || IFNULL(', ' || r.Color, ''), ', ') AS Expr2
FROM RamanSpectras r
LEFT JOIN RamanGemTypes g ON g.id = r.Type
WHERE r.Spectra1File <> '';

CREATE VIEW ApplicationView1 AS
SELECT d.ID, s.ApplicationID, d.ApplicationSpectraID, d.WaveNumber, d.[Count], s.Offset, s.Annotation
FROM ApplicationData d
JOIN ApplicationSpectra s ON s.ID = d.ApplicationSpectraID;

-- Raman search: each library spectrum's points against the sample's points at the same whole wavenumber.
-- MFDLS = first-derivative least squares match, MADV = absolute deviation match, both in percent.
CREATE VIEW Search2Final AS
SELECT L.SpectrumID,
       100.0 * (1 - SUM(((L.AU - IFNULL(L.AUPrev, 0)) - (T.AU - IFNULL(T.AUPrev, 0))) * ((L.AU - IFNULL(L.AUPrev, 0)) - (T.AU - IFNULL(T.AUPrev, 0))))
                  / SUM((L.AU - IFNULL(L.AUPrev, 0)) * (L.AU - IFNULL(L.AUPrev, 0)) + (T.AU - IFNULL(T.AUPrev, 0)) * (T.AU - IFNULL(T.AUPrev, 0)))) AS MFDLS,
       100.0 * (1 - SUM(ABS(L.AU - T.AU)) / SUM(ABS(L.AU) + ABS(T.AU))) AS MADV
FROM RamanSearchData L
JOIN RamanSearchDataTemp T ON T.ID = CAST(ROUND(L.WaveNumber) AS INTEGER)
WHERE L.AU IS NOT NULL AND T.AU IS NOT NULL
GROUP BY L.SpectrumID;

-- PL/FTIR/UV-Vis-NIR search sums, read by position: 1/2 absolute deviation, 5/6 first-derivative least squares,
-- 9/10/11 correlation (sum of squares of library and sample, sum of products).
CREATE VIEW Search2BS AS
SELECT L.SpectrumID,
       SUM(ABS(L.AU - T.AU)) AS SumAbsDiff,
       SUM(ABS(L.AU) + ABS(T.AU)) AS SumAbs,
       COUNT(*) AS Points,
       SUM(L.AU) AS SumLibrary,
       SUM((L.AU - IFNULL(L.AUPrev, 0)) * (L.AU - IFNULL(L.AUPrev, 0)) + (T.AU - IFNULL(T.AUPrev, 0)) * (T.AU - IFNULL(T.AUPrev, 0))) AS SumDerivSquares,
       SUM(((L.AU - IFNULL(L.AUPrev, 0)) - (T.AU - IFNULL(T.AUPrev, 0))) * ((L.AU - IFNULL(L.AUPrev, 0)) - (T.AU - IFNULL(T.AUPrev, 0)))) AS SumDerivDiffSquares,
       SUM(T.AU) AS SumSample,
       SUM((L.AU - T.AU) * (L.AU - T.AU)) AS SumDiffSquares,
       SUM(L.AU * L.AU) AS SumLibrarySquares,
       SUM(T.AU * T.AU) AS SumSampleSquares,
       SUM(L.AU * T.AU) AS SumProducts
FROM RamanSearchDataBS L
JOIN RamanSearchDataTemp T ON T.ID = CAST(ROUND(L.WaveNumber) AS INTEGER)
WHERE L.AU IS NOT NULL AND T.AU IS NOT NULL
GROUP BY L.SpectrumID;

-- Best Raman match per sub-library (Null when nothing matched).
CREATE VIEW MaxMatchOfRamanLibrary AS
SELECT d.DBID, (SELECT MAX(r.[M%]) FROM RamanSpectras r WHERE r.DBID = d.DBID) AS M
FROM DBID d;

-- Polymers whose listed peak lies at the sample's peak (rounded to a whole cm-1), or 1, 2, 3 cm-1 above or below.
CREATE VIEW Polymers2_Peak AS
SELECT p.ID AS PolymerID FROM PolymersPeakList p JOIN PolymersTemp t ON p.Peak = ROUND(t.Peak);
CREATE VIEW Polymers2_PeakPlus1 AS
SELECT p.ID AS PolymerID FROM PolymersPeakList p JOIN PolymersTemp t ON p.Peak = ROUND(t.Peak) + 1;
CREATE VIEW Polymers2_PeakPlus2 AS
SELECT p.ID AS PolymerID FROM PolymersPeakList p JOIN PolymersTemp t ON p.Peak = ROUND(t.Peak) + 2;
CREATE VIEW Polymers2_PeakPlus3 AS
SELECT p.ID AS PolymerID FROM PolymersPeakList p JOIN PolymersTemp t ON p.Peak = ROUND(t.Peak) + 3;
CREATE VIEW Polymers2_PeakMinus1 AS
SELECT p.ID AS PolymerID FROM PolymersPeakList p JOIN PolymersTemp t ON p.Peak = ROUND(t.Peak) - 1;
CREATE VIEW Polymers2_PeakMinus2 AS
SELECT p.ID AS PolymerID FROM PolymersPeakList p JOIN PolymersTemp t ON p.Peak = ROUND(t.Peak) - 2;
CREATE VIEW Polymers2_PeakMinus3 AS
SELECT p.ID AS PolymerID FROM PolymersPeakList p JOIN PolymersTemp t ON p.Peak = ROUND(t.Peak) - 3;

-- Polymers that scored, best first.
CREATE VIEW Polymers3 AS
SELECT p.ID, p.Substance, p.Origin, p.Type, SUM(t.Points) AS SumOfPoints
FROM Polymers p
JOIN PolymersTemp2 t ON t.PolymerID = p.ID
GROUP BY p.ID, p.Substance, p.Origin, p.Type
ORDER BY SumOfPoints DESC;

-- Rows the program needs to start -------------------------------------------------------------------------------

INSERT INTO DBVer (Version, RamanCount, PLCount, FTIRCount, UVNCount) VALUES (50, 0, 0, 0, 0);

INSERT INTO DBID (DBID, DBIDName, [Group], Published) VALUES (0, 'Gems and minerals', 0, -1);
INSERT INTO DBID (DBID, DBIDName, [Group], Published) VALUES (1, 'Diamond RT', 0, -1);
INSERT INTO DBID (DBID, DBIDName, [Group], Published) VALUES (2, 'Diamond LNT', 0, -1);
INSERT INTO DBID (DBID, DBIDName, [Group], Published) VALUES (100, 'Emerald', 100, -1);
INSERT INTO DBID (DBID, DBIDName, [Group], Published) VALUES (101, 'Diamond - Colorless to near colorless', 100, -1);
INSERT INTO DBID (DBID, DBIDName, [Group], Published) VALUES (102, 'Corundum', 100, -1);
INSERT INTO DBID (DBID, DBIDName, [Group], Published) VALUES (103, 'Quartz', 100, -1);
INSERT INTO DBID (DBID, DBIDName, [Group], Published) VALUES (104, 'Chrysoberyl', 100, -1);
INSERT INTO DBID (DBID, DBIDName, [Group], Published) VALUES (105, 'Aquamarine', 100, -1);
INSERT INTO DBID (DBID, DBIDName, [Group], Published) VALUES (106, 'Organics', 100, -1);
INSERT INTO DBID (DBID, DBIDName, [Group], Published) VALUES (107, 'Turquoise', 100, -1);
INSERT INTO DBID (DBID, DBIDName, [Group], Published) VALUES (108, 'Jadeite', 100, -1);
INSERT INTO DBID (DBID, DBIDName, [Group], Published) VALUES (119, 'Gems and minerals - Specular reflectance', 100, -1);
INSERT INTO DBID (DBID, DBIDName, [Group], Published) VALUES (1000, 'Corundum', 1000, -1);
INSERT INTO DBID (DBID, DBIDName, [Group], Published) VALUES (1001, 'Diamond', 1000, -1);
INSERT INTO DBID (DBID, DBIDName, [Group], Published) VALUES (1002, 'Beryl', 1000, -1);
INSERT INTO DBID (DBID, DBIDName, [Group], Published) VALUES (1003, 'Topaz', 1000, -1);
INSERT INTO DBID (DBID, DBIDName, [Group], Published) VALUES (1004, 'Tourmaline', 1000, -1);
INSERT INTO DBID (DBID, DBIDName, [Group], Published) VALUES (1005, 'Jadeite', 1000, -1);

-- FTIR and UV-Vis-NIR applications: Go on the Library tab runs the Scan Sub named by SubRoutine.
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (101, 'Pure IaA and IaB nitrogen spectra', 5, 'FTIR_Dia_PureIaAandB', 1, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (101, 'Nitrogen: IaA, IaB, Ib, N+, platelets', 5, 'FTIR_Dia_Nitrogen', 2, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (101, 'Amber centers AC1-AC4', 5, 'FTIR_Dia_Ambercenters', 3, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (101, 'Irradiation: H1a, H1b, H1c', 5, 'FTIR_Dia_Irradiation', 4, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (101, 'Diamond CVD', 5, 'FTIR_Dia_CVD', 5, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (101, 'Synthetic (CVD) diamond, Gemesis', 5, 'FTIR_Dia_Gemesis', 6, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (101, 'Diamond CVD, yellow', 5, 'FTIR_CVD_Yellow', 7, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (101, 'Boron', 5, 'FTIR_Dia_Boron', 8, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (101, 'Synthetic (HPHT) diamond, AOTC', 5, 'FTIR_Dia_AOTC', 9, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (119, 'Specular reflectance search', 58, 'FTIR_SearchSpecular', 10, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (103, 'Amethyst, natural', 5, 'FTIR_Amethyst', 11, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (102, 'Sapphire, metamorphic origin, heat treated', 5, 'FTIR_Met_Heat', 12, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (102, 'Natural sapphire, yellow, unheated', 5, 'FTIR_YellowSapphire', 13, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (102, 'No heat: 3161, kaolinite, boehmite, diaspore', 5, 'FTIR_No_Heat', 14, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (102, 'No heat, blue: kaolinite, boehmite, diaspore', 5, 'FTIR_No_Heat_Blue', 15, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (102, 'Ruby, unheated (Mogok, Myanmar)', 5, 'FTIR_Ruby_Calcite', 16, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (102, 'Synthetic ruby, hydrothermal method', 5, 'FTIR_Ruby_Hydro', 17, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (100, 'Natural emerald', 5, 'FTIR_Emerald_Natural', 18, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (100, 'Emerald peak locations', 5, 'FTIR_Emerald', 19, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (100, 'Emerald oil peaks', 5, 'FTIR_Emerald_Oil', 20, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (100, 'Synthetic emerald, flux melt process', 5, 'FTIR_Emerald_Flux', 21, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (100, 'Synthetic emerald, hydrothermal, Tairus', 5, 'FTIR_Emerald_Tairus', 22, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (105, 'Synthetic aquamarine, hydrothermal, Tairus', 5, 'FTIR_Aqua', 23, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (100, 'Synthetic emerald, hydrothermal, Malossi', 5, 'FTIR_Emerald_Malossi', 24, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (100, 'Synthetic emerald, hydrothermal, Biron', 5, 'FTIR_Emerald_Biron', 25, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (100, 'Emerald clarity enhancement analysis', 5, 'FTIR_EmeOil', 26, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (104, 'Alexandrite, natural', 5, 'FTIR_AlexNat', 27, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (104, 'Alexandrite, synthetic', 5, 'FTIR_AlexSynth', 28, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (104, 'Alexandrite, natural and synthetic', 5, 'FTIR_AlexBoth', 29, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (106, 'Natural copal, untreated', 5, 'FTIR_Copal', 30, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (106, 'Natural Baltic amber, untreated, Latvia', 5, 'FTIR_Amber_Baltic', 31, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (107, 'Natural turquoise, polymer-impregnated', 58, 'FTIR_Turquoise', 32, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (108, 'B-type jadeite', 5, 'FTIR_JadeiteB', 33, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (1000, 'Blue sapphire absorption bands', 3, 'ABS_Sapph_Blue', 34, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (1000, 'Natural sapphire, blue, magmatic origin', 3, 'ABS_Sapph_Blue_Mag', 35, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (1000, 'Natural sapphire, blue, metamorphic origin', 3, 'ABS_Sapph_Blue_Met', 36, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (1000, 'Co-doped glass-filled sapphire', 3, 'ABS_BlueSapph_Co', 37, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (1003, 'Topaz, 683 nm Cr band', 3, 'ABS_Topaz_Cr', 38, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (1004, 'Tourmaline absorption bands', 3, 'ABS_Tourmaline', 39, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (1001, 'Natural diamond, pink, natural color', 3, 'ABS_Diamond_PinkNat', 40, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (1002, 'Natural aquamarine, light blue', 3, 'ABS_Aqua', 41, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (1002, 'Natural emerald, Colombia', 3, 'ABS_ColombianEmerald', 42, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (1001, 'Natural diamond, cape series', 3, 'ABS_Diamond_N3', 43, -1);
INSERT INTO DBID_Applications (DB, ApplicationName, ReqSpectrumType, SubRoutine, SortOrder, Published) VALUES (1005, 'Jadeite, green, natural color', 3, 'ABS_Jadeite', 44, -1);

INSERT INTO RamanGemTypes (id, TypeClassification, Description, ShowOrder) VALUES (1, 'Natural', 'Natural', 1);
INSERT INTO RamanGemTypes (id, TypeClassification, Description, ShowOrder) VALUES (2, 'Synthetic', 'Synthetic', 2);
INSERT INTO RamanGemTypes (id, TypeClassification, Description, ShowOrder) VALUES (3, 'Artificial', 'Artificial', 3);

WITH RECURSIVE n(x) AS (SELECT 0 UNION ALL SELECT x + 1 FROM n WHERE x < 20000)
INSERT INTO RamanSearchDataTemp (ID) SELECT x FROM n;
