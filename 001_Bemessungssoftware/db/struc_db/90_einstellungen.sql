-- struc_db: the settings (menu Einstellungen and the country buttons). This file sorts after the
-- files whose rows it changes (30_ui.sql).

-- Norm: NormSelected passes the menu item's text as Tab_Code.Kennung, so the item carries the Kennung in
-- every language. The second norm's database Norm_DIN1052_2004 is built from the same SQL folder as
-- Norm_DIN1052_2008 (the folder is a link to it): the same material data under another name, the
-- plainest database that lets the norm switch go to a second norm. The Eurocode items (MenuItem_050203)
-- stay hidden: they have no database, and a Kennung without a Tab_Code row gives message 1101.
INSERT INTO Tab_Code (Kennung, Code, DB_Name, DB_NameLastannahmen, TabEinwirkungen) VALUES
  ('DIN 1052:2004', 0, 'Norm_DIN1052_2004', 'Lastannahmen_DIN1055', 'Tab_Einwirkungen');
UPDATE MELLENIA_Tab_MenuLanguage SET D='DIN 1052:2004', GB='DIN 1052:2004', I='DIN 1052:2004', F='DIN 1052:2004',
  Aktiv=1, Enabled=1 WHERE MenuItem='MenuItem_050202';

-- Country buttons EU, D and I: LaenderEinstellung makes the row of the country active and shows its
-- text and links in the structure window. EU is the preselected button. Sample addresses.
INSERT INTO MELLENIA_Tab_Distribution (LandesID, Aktiv, MainText, Mail, MailLink, Web1, WebLink1, Web2, WebLink2) VALUES
  ('EU', 1, 'MELLENIA Vertrieb Europa', 'europe@mellenia.example', 'europe@mellenia.example', 'www.mellenia.example', 'www.mellenia.example', NULL, NULL),
  ('D', 0, 'MELLENIA Vertrieb Deutschland', 'info@mellenia.example', 'info@mellenia.example', 'www.mellenia.example/de', 'www.mellenia.example/de', NULL, NULL),
  ('I', 0, 'MELLENIA Distribuzione Italia', 'italia@mellenia.example', 'italia@mellenia.example', 'www.mellenia.example/it', 'www.mellenia.example/it', NULL, NULL);
