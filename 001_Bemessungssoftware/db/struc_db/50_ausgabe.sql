-- Output texts that several modules' result templates share (Tab_TextCodeForOutput.TextCode and the
-- <PrintKey>.xml descriptions name them by [TXTID]AUS-nnnn[/TXTID] / <TXTID>AUS-nnnn</TXTID>).
-- A module's own texts go in its own file (e.g. 58_modul08_ausgabe.sql, ids Mxx-V-nnnn).
INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('AUS-0001', 'Teilsicherheitsbeiwert', 'Partial safety factor', 'Coefficiente parziale di sicurezza', 'Coefficient partiel de sécurité'),
  ('AUS-0002', 'Schraubenabstände', 'Screw spacings', 'Interassi delle viti', 'Espacements des vis'),
  ('AUS-0003', 'Wirksame Einschraubtiefe', 'Effective penetration length', 'Lunghezza efficace di infissione', 'Longueur d''ancrage efficace'),
  ('AUS-0004', 'Ausziehparameter', 'Withdrawal parameter', 'Parametro di estrazione', 'Paramètre d''arrachement'),
  ('AUS-0005', 'Charakt. Ausziehwiderstand', 'Characteristic withdrawal capacity', 'Resistenza caratt. all''estrazione', 'Résistance caract. à l''arrachement'),
  ('AUS-0006', 'Charakt. Schubfestigkeit', 'Characteristic shear strength', 'Resistenza caratt. a taglio', 'Résistance caract. au cisaillement'),
  ('AUS-0007', 'Bearbeiter', 'Engineer', 'Progettista', 'Ingénieur');
