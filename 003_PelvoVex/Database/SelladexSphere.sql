-- Library content of SelladexSphere.accdb, read after schema.sql by database.targets. It stands in for the
-- vendor's measured library content, which is not to be had here: plain, made-up data in its simplest working form.

-- Diamond colour grading: one active master set (the set editor's trim and normalise ranges) and its stones,
-- E to K in order; the user imports each stone's spectrum through the set's editor.
INSERT INTO MS (ID, SetName, ShowOrder, Active, DefaultNormalizeMin, DefaultNormalizeMax, DefaultTrimMin, DefaultTrimMax, UseSavGol)
    VALUES (1, 'Master set E-K', 1, -1, 695, 705, 380, 725, 0);
INSERT INTO MSStones (SetID, ShowOrder, Stone, Position, Weight) VALUES
    (1, 1, 'E', '1', 0), (1, 2, 'F', '2', 0), (1, 3, 'G', '3', 0), (1, 4, 'H', '4', 0),
    (1, 5, 'I', '5', 0), (1, 6, 'J', '6', 0), (1, 7, 'K', '7', 0);
