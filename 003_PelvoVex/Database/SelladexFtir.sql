-- Library content of SelladexFtir.accdb, read after schema.sql by database.targets. It stands in for the
-- vendor's measured library content, which is not to be had here: plain, made-up data in its simplest working form.

-- Emerald fillers scored by the clarity enhancement analysis and Emerald > Oil peaks: their C-H stretching peaks.
INSERT INTO Polymers (ID, Substance, Origin, Type) VALUES
    (1, 'Paraffin oil', 'Mineral', 'Oil'),
    (2, 'Epoxy resin', 'Synthetic', 'Resin');
INSERT INTO PolymersPeakList (ID, Peak) VALUES
    (1, 2854), (1, 2870), (1, 2924), (1, 2954),
    (2, 2872), (2, 2930), (2, 2966), (2, 3037), (2, 3057);

-- Reference spectra the FTIR applications draw their marks on: FTIR_OpenRef / ABS_Openref read RamanDataBS by a fixed
-- SpectrumID (the diamond analysis reads 776). Each is one unpublished RamanSpectras row without DBID or file, so the
-- library lists and the search leave it out, and points at every whole cm-1 of the range its routine reads: a flat
-- baseline plus a Lorentzian band at each position the routine labels on it (none where its label says "no peak",
-- nor at the points that only anchor a note), heights as its notes tell (weak, strong, very small).
INSERT INTO RamanSpectras (id, Published, Gem, SpectrumType) VALUES
    (780, 0, 'Pure IaA nitrogen spectrum in diamond', 'FTA'), (779, 0, 'Pure IaB nitrogen spectrum in diamond', 'FTA'),
    (466, 0, 'Synthetic (CVD) diamond, colorless, Gemesis', 'FTA'),
    (464, 0, 'Synthetic (HPHT) diamond, colorless, Manufacturer: AOTC', 'FTA'),
    (599, 0, 'Sapphire, metamorphic origin (Ceylon), heat treated', 'FTA'), (728, 0, 'Natural sapphire, yellow, unheated', 'FTA'),
    (832, 0, 'Ruby, unheated (Mogok, Myanmar)', 'FTA'), (795, 0, 'Synthetic ruby, hydrothermal method', 'FTA'),
    (453, 0, 'Amethyst, natural', 'FTA'), (716, 0, 'Alexandrite, synthetic', 'FTA'), (572, 0, 'Alexandrite, natural', 'FTA'),
    (440, 0, 'Synthetic emerald, flux melt process', 'FTA'),
    (737, 0, 'Synthetic aquamarine, hydrothermal process, Tairus', 'FTA'),
    (513, 0, 'Synthetic emerald, hydrothermal process, Tairus', 'FTA'),
    (435, 0, 'Synthetic emerald, hydrothermal process, Malossi', 'FTA'),
    (436, 0, 'Synthetic emerald, hydrothermal process, Biron', 'FTA'),
    (526, 0, 'Natural copal, untreated. Abrasive sampling method', 'FTA'),
    (556, 0, 'Natural Baltic amber, untreated, Latvia', 'FTA'),
    (533, 0, 'Natural turquoise, polymer-impregnated. Specular reflectance method', 'FTS'),
    (776, 0, 'Artificially corrected diamond absorption', 'FTA');
WITH RECURSIVE
    -- id, range read (cm-1), baseline
    r(id, lo, hi, base) AS (VALUES
        (780, 800, 1500, 0.05), (779, 800, 1500, 0.05),   -- FTIR_Dia_PureIaAandB (Scan.38.vb)
        (466, 400, 7000, 0.1), (464, 400, 7000, 0.1),      -- FTIR_Dia_Gemesis (Scan.42.vb), FTIR_Dia_AOTC (Scan.48.vb)
        (599, 1800, 6000, 0.1), (728, 2400, 3800, 0.1),    -- FTIR_Met_Heat, FTIR_YellowSapphire (Scan.47.vb)
        (832, 1900, 4400, 0.1), (795, 2500, 4400, 0.1),    -- FTIR_Ruby_Calcite (Scan.45.vb), FTIR_Ruby_Hydro (Scan.46.vb)
        (453, 3000, 4200, 0.1),                            -- FTIR_Amethyst (Scan.35.vb)
        (716, 1900, 4200, 0.1), (572, 1900, 4200, 0.1),    -- FTIR_AlexNat (Scan.36.vb)
        (440, 2100, 7000, 0.1),                            -- FTIR_Emerald_Flux (Scan.49.vb)
        (737, 2200, 5000, 0.1), (513, 2200, 4700, 0.1),    -- FTIR_Aqua, FTIR_Emerald_Tairus (Scan.50.vb)
        (435, 2200, 4700, 0.1), (436, 2200, 4700, 0.1),    -- FTIR_Emerald_Malossi, FTIR_Emerald_Biron (Scan.52.vb)
        (526, 500, 3200, 0.1), (556, 500, 3200, 0.1),      -- FTIR_Copal (Scan.53.vb), FTIR_Amber_Baltic (Scan.54.vb)
        (533, 500, 4000, 0.1),                             -- FTIR_Turquoise (Scan.55.vb)
        (776, 1825, 2305, 0.3)),                           -- DiaAnalysis2 (Scan.30.vb): 12.3 at 1995, 5.95 at 2290
    -- id, position, height, half width (cm-1)
    b(id, p, h, w) AS (VALUES
        -- the IaA and IaB positions FTIR_Dia_Nitrogen labels
        (780, 1282, 1.0, 20), (780, 1096, 0.35, 15), (779, 1175, 1.0, 20), (779, 1010, 0.5, 15), (779, 1100, 0.3, 12),
        (466, 3031, 0.1, 4), (466, 2950, 0.08, 4), (466, 2906, 0.06, 4), (466, 2876, 0.06, 4), (466, 2829, 0.05, 4),
        (466, 1344, 0.2, 4), (466, 2849, 0.05, 5), (466, 2918, 0.07, 5),
        (464, 2800, 0.15, 8), (464, 4092, 0.05, 8),                                        -- minor boron peaks
        (599, 3309, 0.5, 4), (599, 3233, 0.2, 4), (599, 3379, 0.12, 3), (599, 3394, 0.1, 3), (599, 3191, 0.15, 4),
        (599, 2849, 0.05, 5), (599, 2918, 0.07, 5), (599, 2960, 0.04, 5),
        (728, 3161, 0.4, 4), (728, 2849, 0.05, 5), (728, 2918, 0.07, 5),
        (832, 1959, 0.2, 6), (832, 2134, 0.2, 6), (832, 2512, 0.2, 6), (832, 2588, 0.2, 6), (832, 2799, 0.2, 6),
        (832, 2873, 0.2, 6), (832, 2982, 0.2, 6), (832, 3173, 0.2, 6), (832, 3216, 0.2, 6), (832, 3585, 0.2, 6),
        (832, 3940, 0.2, 6), (832, 4024, 0.2, 6), (832, 4272, 0.2, 6), (832, 2849, 0.05, 5), (832, 2918, 0.07, 5),
        (832, 2960, 0.04, 5),
        (795, 3186, 0.6, 5), (795, 3232, 0.3, 5), (795, 3303, 0.25, 4), (795, 3327, 0.2, 4), (795, 3381, 0.15, 3),
        (795, 3394, 0.15, 3), (795, 3483, 0.1, 4), (795, 3561, 0.08, 4), (795, 2849, 0.05, 5), (795, 2918, 0.07, 5),
        (795, 2960, 0.04, 5),
        (453, 3595, 0.3, 1.65), (453, 3585, 0.5, 3), (453, 3543, 0.05, 4),                 -- 3595: FWHM 3.3; 3543 a bump
        (716, 2510, 0.1, 4), (716, 2601, 0.25, 4), (716, 2968, 0.25, 2), (716, 2973, 0.1, 2), (716, 3080, 0.1, 4),
        (716, 3226, 0.1, 4), (716, 3254, 0.1, 4),                                          -- FTIR_AlexSynth's marks
        (572, 2160, 0.3, 6), (572, 2403, 0.3, 4), (572, 2415, 0.1, 4), (572, 2775, 0.25, 6), (572, 3115, 0.1, 12),
        (572, 2840, 0.25, 10), (572, 3230, 0.3, 8), (572, 3397, 0.3, 6), (572, 4147, 0.05, 6),
        (440, 2150, 0.05, 6), (440, 2243, 0.05, 6), (440, 2326, 0.15, 6), (440, 2446, 0.15, 6), (440, 2735, 0.15, 6),
        (440, 2850, 0.15, 6), (440, 2930, 0.15, 6), (440, 2957, 0.15, 6),                  -- featureless above 3850
        (737, 4052, 0.15, 15), (737, 2358, 0.05, 3), (737, 3219, 0.4, 15),                 -- 2358 sharp but weak
        (513, 4052, 0.15, 15), (513, 2358, 0.05, 3), (513, 3219, 0.4, 15),
        (435, 2451, 0.2, 5), (435, 2652, 0.2, 5), (435, 2746, 0.2, 5), (435, 2812, 0.2, 5), (435, 2889, 0.2, 5),
        (435, 3295, 0.8, 40),                                                              -- strong 3200-3400 band
        (436, 2617, 0.1, 4), (436, 2631, 0.1, 4), (436, 2746, 0.1, 4), (436, 2814, 0.1, 4), (436, 2885, 0.1, 4),
        (526, 3079, 0.3, 8), (526, 1728, 0.6, 10), (526, 1698, 0.8, 10), (526, 1643, 0.4, 8), (526, 1593, 0.3, 8),
        (526, 1446, 0.7, 8), (526, 1344, 0.3, 6), (526, 1366, 0.3, 6), (526, 1176, 0.3, 6), (526, 1039, 0.3, 6),
        (526, 887, 0.5, 6), (526, 744, 0.3, 6), (526, 698, 0.3, 6), (526, 637, 0.3, 6), (526, 1200, 0.12, 5),
        (526, 1150, 0.12, 5), (526, 1130, 0.12, 5), (526, 1103, 0.12, 5), (526, 1080, 0.12, 5), (526, 979, 0.12, 5),
        (526, 945, 0.12, 5),
        (556, 1160, 0.5, 6), (556, 1225, 0.35, 40),               -- shoulder: equal at 1186 and 1259 (within 0.001)
        (533, 3527, 0.3, 10), (533, 3472, 0.3, 10), (533, 1006, 0.4, 8), (533, 1050, 0.4, 8), (533, 1120, 0.4, 8),
        (533, 1161, 0.4, 8), (533, 1206, 0.4, 8), (533, 893, 0.2, 6), (533, 832, 0.2, 6), (533, 778, 0.2, 6),
        (533, 649, 0.2, 6), (533, 570, 0.2, 6), (533, 537, 0.2, 6), (533, 1740, 0.15, 10), (533, 2849, 0.05, 5),
        (533, 2918, 0.07, 5),
        (776, 1995, 11.78, 110), (776, 2290, 4.21, 70)),
    n(id, x) AS (SELECT id, lo FROM r UNION ALL SELECT n.id, x + 1 FROM n JOIN r ON r.id = n.id WHERE x < hi)
INSERT INTO RamanDataBS (SpectrumID, WaveNumber, [Count])
SELECT n.id, x, base + IFNULL((SELECT SUM(h / (1 + (x - p) * (x - p) / (w * w * 1.0))) FROM b WHERE b.id = n.id), 0)
FROM n JOIN r ON r.id = n.id;
