-- LoadConfig.LoadConfigControl (load panel of eks001): its load types and its column header.
-- LoadTyp = 10 * kind + direction, in the ranges Mod_StatikStDlt.StablastenGenerieren sorts by:
-- up to 20 one ordinate per position of the static system (T(1) to T(6)), 21 to 30 linear loads,
-- above 30 point loads; direction 1 vertical, 2 perpendicular to the member axis.
CREATE TABLE Tab_LoadConfigTyp (LoadTyp INT PRIMARY KEY, TextID TEXT);
INSERT INTO Tab_LoadConfigTyp (LoadTyp, TextID) VALUES
  (11, 'LoadCfgTyp11'), (12, 'LoadCfgTyp12'), (21, 'LoadCfgTyp21'), (22, 'LoadCfgTyp22'),
  (31, 'LoadCfgTyp31'), (32, 'LoadCfgTyp32');

INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('LoadCfgHeader',
   'Lastart|Gruppe|Einwirkung|Bezeichnung|Krag. links|Feld 1|Feld 2|Feld 3|Feld 4|Krag. rechts|Faktor|',
   'Load type|Group|Action|Name|Cant. left|Span 1|Span 2|Span 3|Span 4|Cant. right|Factor|',
   'Tipo di carico|Gruppo|Azione|Descrizione|Sbalzo sin.|Campata 1|Campata 2|Campata 3|Campata 4|Sbalzo des.|Fattore|',
   'Type de charge|Groupe|Action|Désignation|Console g.|Travée 1|Travée 2|Travée 3|Travée 4|Console d.|Facteur|'),
  ('LoadCfgTyp11', 'Gleichlast vertikal', 'Uniform load, vertical', 'Carico uniforme, verticale', 'Charge uniforme, verticale'),
  ('LoadCfgTyp12', 'Gleichlast rechtwinklig zur Stabachse', 'Uniform load, normal to the member', 'Carico uniforme, normale all''asta', 'Charge uniforme, normale à la barre'),
  ('LoadCfgTyp21', 'Linienlast vertikal (1: x1, 2: q1, 4: x2, 5: q2)', 'Linear load, vertical (1: x1, 2: q1, 4: x2, 5: q2)', 'Carico lineare, verticale (1: x1, 2: q1, 4: x2, 5: q2)', 'Charge linéaire, verticale (1: x1, 2: q1, 4: x2, 5: q2)'),
  ('LoadCfgTyp22', 'Linienlast rechtwinklig (1: x1, 2: q1, 4: x2, 5: q2)', 'Linear load, normal (1: x1, 2: q1, 4: x2, 5: q2)', 'Carico lineare, normale (1: x1, 2: q1, 4: x2, 5: q2)', 'Charge linéaire, normale (1: x1, 2: q1, 4: x2, 5: q2)'),
  ('LoadCfgTyp31', 'Einzellast vertikal (1: x, 2: F)', 'Point load, vertical (1: x, 2: F)', 'Carico concentrato, verticale (1: x, 2: F)', 'Charge ponctuelle, verticale (1: x, 2: F)'),
  ('LoadCfgTyp32', 'Einzellast rechtwinklig (1: x, 2: F)', 'Point load, normal (1: x, 2: F)', 'Carico concentrato, normale (1: x, 2: F)', 'Charge ponctuelle, normale (1: x, 2: F)');
