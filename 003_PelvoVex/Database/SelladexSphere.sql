-- Library content of SelladexSphere.accdb, read after schema.sql by database.targets. It stands in for the
-- vendor's measured library content, which is not to be had here: plain, made-up data in its simplest working form.

-- Diamond colour grading: one active master set (the set editor's trim and normalise ranges) and its stones,
-- E to K in order; the user imports each stone's spectrum through the set's editor.
INSERT INTO MS (ID, SetName, ShowOrder, Active, DefaultNormalizeMin, DefaultNormalizeMax, DefaultTrimMin, DefaultTrimMax, UseSavGol)
    VALUES (1, 'Master set E-K', 1, -1, 695, 705, 380, 725, 0);
INSERT INTO MSStones (SetID, ShowOrder, Stone, Position, Weight) VALUES
    (1, 1, 'E', '1', 0), (1, 2, 'F', '2', 0), (1, 3, 'G', '3', 0), (1, 4, 'H', '4', 0),
    (1, 5, 'I', '5', 0), (1, 6, 'J', '6', 0), (1, 7, 'K', '7', 0);

-- Reference spectra that the UV-Vis-NIR applications draw (ABS_Openref reads RamanDataBS by a fixed SpectrumID over
-- the application's MinX..MaxX): absorbance, a flat baseline of 0.1 plus a band, height/(1+((x-p)/w)^2), at each
-- position the application labels (height 0 where its label says the band is absent, or is a note), at every whole
-- nm and at the labelled positions themselves, since the labels test exact equality of x. One RamanSpectras row per
-- reference (Gem = its "Ref: " caption; no DBID, so the library lists and searches leave it out), so that spectra a
-- user adds later get ids above them.
INSERT INTO RamanSpectras (id, Published, Gem, SpectrumType) VALUES
    (11, 0, 'Natural aquamarine, light blue', 'ABS'), (56, 0, 'Jadeite, green, natural color', 'ABS'),
    (169, 0, 'Co-doped glass-filled sapphire, manufactured product', 'ABS'),
    (231, 0, 'Natural sapphire, blue, magmatic origin', 'ABS'), (233, 0, 'Natural sapphire, blue, metamorphic origin', 'ABS'),
    (256, 0, 'Natural diamond, cape series', 'ABS'), (266, 0, 'Natural diamond, pink, natural origin of color', 'ABS'),
    (290, 0, 'Natural emerald, Colombia', 'ABS');
WITH RECURSIVE
    n(x) AS (SELECT 360 UNION ALL SELECT x + 1 FROM n WHERE x < 1000),
    r(id, lo) AS (VALUES (11, 360), (56, 360), (169, 360), (231, 370), (233, 370), (256, 360), (266, 360), (290, 360)),
    b(id, p, h, w) AS (VALUES
        -- ABS_Aqua (Scan.61.vb): Fe3+ 370 and 427, 456, the strong 537 of unheated aquamarine, the broad Fe2+ band
        (11, 369.974442530556, 0.6, 4.0), (11, 426.942788198487, 0.4, 3.0), (11, 456.049608120746, 0.1, 3.0),
        (11, 537.016762902283, 0.5, 6.0), (11, 825.044044664754, 0.9, 120.0),
        -- ABS_Jadeite (Scan.57.vb): 433, the sharp Fe3+ 437, Cr3+ 630, 655 and 691
        (56, 433.224371629987, 0.3, 1.5), (56, 436.914815204135, 1.0, 1.5), (56, 630.091294783689, 0.3, 12.0),
        (56, 655.08837700458, 0.35, 8.0), (56, 691.153273250566, 0.4, 3.0),
        -- ABS_BlueSapph_Co (Scan.57.vb): Fe3+ 377, 388, 450; the Co2+ bands 528, 590, 635
        (169, 377.090648794, 0.3, 4.0), (169, 387.929723257802, 0.25, 4.0), (169, 450.171951758554, 0.3, 5.0),
        (169, 528.030373577865, 0.7, 15.0), (169, 590.08116673731, 1.0, 15.0), (169, 634.968571847225, 0.8, 15.0),
        -- ABS_Sapph_Blue_Mag (Scan.59.vb): Fe3+ 377-469, minor Cr3+ 475, 477, 693, broad 575, 700 and 870-890
        (231, 377.090648794, 0.5, 4.0), (231, 387.929723257802, 0.4, 4.0), (231, 450.171951758554, 0.5, 4.0),
        (231, 460.085316698275, 0.25, 4.0), (231, 468.875760502565, 0.25, 4.0), (231, 475.090021303662, 0.08, 1.0),
        (231, 476.915792988682, 0.08, 1.0), (231, 574.85543170017, 0.6, 60.0), (231, 700.010891531018, 0.5, 80.0),
        (231, 692.858927319427, 0.05, 1.0), (231, 880.177217468158, 0.7, 90.0),
        -- ABS_Sapph_Blue_Met (Scan.60.vb): the same, weaker Fe3+, no 870-890 band
        (233, 377.090648794, 0.3, 4.0), (233, 387.929723257802, 0.2, 4.0), (233, 450.171951758554, 0.25, 4.0),
        (233, 460.085316698275, 0.1, 4.0), (233, 468.875760502565, 0.1, 4.0), (233, 475.090021303662, 0.08, 1.0),
        (233, 476.915792988682, 0.08, 1.0), (233, 574.85543170017, 0.7, 60.0), (233, 700.010891531018, 0.5, 80.0),
        (233, 693.199928896285, 0.05, 1.0), (233, 879.862775817523, 0, 1.0),
        -- ABS_Diamond_N3 (Scan.61.vb): N3 415 and its minor 376-403, N2 452, 465, 478; a note at 701
        (256, 415.193265634115, 1.0, 2.0), (256, 376.022004551537, 0.1, 2.0), (256, 383.96930633093, 0.15, 2.0),
        (256, 393.78248937177, 0.2, 2.0), (256, 402.814816041843, 0.3, 2.0), (256, 452.040502518, 0.2, 3.0),
        (256, 464.962645026718, 0.2, 3.0), (256, 478.563016601942, 0.3, 3.0), (256, 700.843093757449, 0, 1.0),
        -- ABS_Diamond_PinkNat (Scan.62.vb): N3 415, the 550 pink band; 575 and 637 absent
        (266, 415.193265634115, 0.6, 2.0), (266, 549.914556681492, 0.8, 50.0), (266, 575.182714791296, 0, 1.0),
        (266, 637.111757847279, 0, 1.0),
        -- ABS_ColombianEmerald (Scan.62.vb): V3+ 390, Cr3+/V3+ 426, Cr3+ 476-683; no Fe3+ 372, no Fe2+ 841
        (290, 372.230923165013, 0, 1.0), (290, 390.011645620606, 0.1, 10.0), (290, 426.031858405878, 0.6, 35.0),
        (290, 475.994739090347, 0.08, 5.0), (290, 614.896671363109, 0.7, 45.0), (290, 636.074964129189, 0.15, 4.0),
        (290, 679.909836153539, 0.3, 1.5), (290, 682.960757431267, 0.35, 1.5), (290, 841.066128491513, 0, 1.0)),
    pts(id, x) AS (SELECT r.id, n.x FROM r JOIN n ON n.x >= r.lo UNION SELECT id, p FROM b)
INSERT INTO RamanDataBS (SpectrumID, WaveNumber, [Count])
SELECT id, x, 0.1 + (SELECT TOTAL(b.h / (1 + ((x - b.p) / b.w) * ((x - b.p) / b.w))) FROM b WHERE b.id = pts.id)
FROM pts ORDER BY id, x;
