-- Library content of QuavaLia.accdb, read after schema.sql by database.targets. It stands in for the vendor's
-- measured library content, which is not to be had here: plain, made-up data in its simplest working form.

-- Special App > Emerald PL (application 1): the reference spectrum it draws, over the window the routine trims to
-- (4050-4300 cm-1 Raman shift from 532 nm), a flat baseline and the chromium R lines at 680.6 and 683.4 nm.
INSERT INTO ApplicationSpectra (ID, ApplicationID, Color, DisplayOrder, Offset, Annotation)
    VALUES (1, 1, '#00FF00', 1, 0, 'Natural emerald');
WITH RECURSIVE n(x) AS (SELECT 4050 UNION ALL SELECT x + 1 FROM n WHERE x < 4300)
INSERT INTO ApplicationData (ApplicationSpectraID, WaveNumber, [Count])
SELECT 1, x, 50 + 700 / (1 + ((x - 4104) / 8.0) * ((x - 4104) / 8.0)) + 1000 / (1 + ((x - 4164) / 8.0) * ((x - 4164) / 8.0))
FROM n;
