-- Library content of SelladexFtir.accdb, read after schema.sql by database.targets. It stands in for the
-- vendor's measured library content, which is not to be had here: plain, made-up data in its simplest working form.

-- Emerald fillers scored by the clarity enhancement analysis and Emerald > Oil peaks: their C-H stretching peaks.
INSERT INTO Polymers (ID, Substance, Origin, Type) VALUES
    (1, 'Paraffin oil', 'Mineral', 'Oil'),
    (2, 'Epoxy resin', 'Synthetic', 'Resin');
INSERT INTO PolymersPeakList (ID, Peak) VALUES
    (1, 2854), (1, 2870), (1, 2924), (1, 2954),
    (2, 2872), (2, 2930), (2, 2966), (2, 3037), (2, 3057);
