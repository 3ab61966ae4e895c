-- VM_B1_0_0: the head forms read at start-up, one name column per language of Tab_SprachMatrix.
-- The German names are the ones the calculation code compares with.
INSERT INTO Tab_Kopfform (Form, D, GB, I, F) VALUES
  ('ZK', 'Zylinderkopf', 'Cylinder head', 'Testa cilindrica', 'Tête cylindrique'),
  ('SK', 'Sechskantkopf', 'Hexagon head', 'Testa esagonale', 'Tête hexagonale'),
  ('SEK', 'Senkkopf', 'Countersunk head', 'Testa svasata', 'Tête fraisée'),
  ('HRK', 'Halbrundkopf', 'Round head', 'Testa tonda', 'Tête ronde');
