-- Dati iniziali di EcoSystem: utenti, la nostra azienda, liste, codici R/D, alcuni CER e comuni, il contatore degli id.
insert into _users (id, username, password, isAdmin, isPrg) values (1, 'admin', 'admin', 1, 0), (2, 'prg', 'prg', 1, 1)
GO
insert into defaultValue (id, ragioneSociale, codiceFiscale, partitaIVA, autAlbo, autAlboData,
  slIndirizzo, slNCivico, slCAP, slComune, slProvincia, slIstatComune, slIstatProvincia, slPrefTel, slTel,
  ulIndirizzo, ulNCivico, ulCAP, ulComune, ulProvincia, ulIstatComune, ulIstatProvincia, ulPrefTel, ulTel,
  ulIstatAttivita, ulRea, ulNAddetti, ulMesiAttivita, rapLegCognome, rapLegNome)
values (3, 'Recuperi Vallagarina S.r.l.', '01234560227', '01234560227', 'TN/001234', '2015-03-02 00:00:00',
  'Via Industria', '12', '38068', 'Rovereto', 'TN', '161', '022', '0464', '431234',
  'Via del Garda', '45', '38060', 'Villa Lagarina', 'TN', '222', '022', '0464', '431235',
  '383210', '123456', 8, 12, 'Rossi', 'Mario')
GO
insert into _list (id, nameList, code, value) values
  (10, 'statoFisico', 1, 'Solido pulverulento'), (11, 'statoFisico', 2, 'Solido non pulverulento'),
  (12, 'statoFisico', 3, 'Fangoso palabile'), (13, 'statoFisico', 4, 'Liquido'),
  (21, 'classePericolosita', 1, 'HP1 Esplosivo'), (22, 'classePericolosita', 2, 'HP2 Comburente'),
  (23, 'classePericolosita', 3, 'HP3 Infiammabile'), (24, 'classePericolosita', 4, 'HP4 Irritante'),
  (25, 'classePericolosita', 5, 'HP5 Tossicità specifica per organi bersaglio'), (26, 'classePericolosita', 6, 'HP6 Tossicità acuta'),
  (27, 'classePericolosita', 7, 'HP7 Cancerogeno'), (28, 'classePericolosita', 8, 'HP8 Corrosivo'),
  (29, 'classePericolosita', 9, 'HP9 Infettivo'), (30, 'classePericolosita', 10, 'HP10 Tossico per la riproduzione'),
  (31, 'classePericolosita', 11, 'HP11 Mutageno'), (32, 'classePericolosita', 12, 'HP12 Liberazione di gas a tossicità acuta'),
  (33, 'classePericolosita', 13, 'HP13 Sensibilizzante'), (34, 'classePericolosita', 14, 'HP14 Ecotossico'),
  (35, 'classePericolosita', 15, 'HP15 Rifiuto che può manifestare una delle caratteristiche di pericolo')
GO
insert into attivitaImpiantiDestinazione (id, codice, descrizione, rda) values
  ('R1', 'R1', 'Utilizzazione principalmente come combustibile o come altro mezzo per produrre energia', 'R'),
  ('R2', 'R2', 'Rigenerazione/recupero di solventi', 'R'),
  ('R3', 'R3', 'Riciclaggio/recupero delle sostanze organiche non utilizzate come solventi', 'R'),
  ('R4', 'R4', 'Riciclaggio/recupero dei metalli e dei composti metallici', 'R'),
  ('R5', 'R5', 'Riciclaggio/recupero di altre sostanze inorganiche', 'R'),
  ('R6', 'R6', 'Rigenerazione degli acidi o delle basi', 'R'),
  ('R7', 'R7', 'Recupero dei prodotti che servono a ridurre l''inquinamento', 'R'),
  ('R8', 'R8', 'Recupero dei prodotti provenienti dai catalizzatori', 'R'),
  ('R9', 'R9', 'Rigenerazione o altri reimpieghi degli oli', 'R'),
  ('R10', 'R10', 'Trattamento in ambiente terrestre a beneficio dell''agricoltura o dell''ecologia', 'R'),
  ('R11', 'R11', 'Utilizzazione di rifiuti ottenuti da una delle operazioni indicate da R1 a R10', 'R'),
  ('R12', 'R12', 'Scambio di rifiuti per sottoporli a una delle operazioni indicate da R1 a R11', 'R'),
  ('R13', 'R13', 'Messa in riserva di rifiuti per sottoporli a una delle operazioni indicate nei punti da R1 a R12', 'R'),
  ('D1', 'D1', 'Deposito sul o nel suolo (ad esempio discarica)', 'D'),
  ('D2', 'D2', 'Trattamento in ambiente terrestre', 'D'),
  ('D3', 'D3', 'Iniezioni in profondità', 'D'),
  ('D4', 'D4', 'Lagunaggio', 'D'),
  ('D5', 'D5', 'Messa in discarica specialmente allestita', 'D'),
  ('D6', 'D6', 'Scarico dei rifiuti solidi nell''ambiente idrico eccetto l''immersione', 'D'),
  ('D7', 'D7', 'Immersione, compreso il seppellimento nel sottosuolo marino', 'D'),
  ('D8', 'D8', 'Trattamento biologico non specificato altrove', 'D'),
  ('D9', 'D9', 'Trattamento fisico-chimico non specificato altrove', 'D'),
  ('D10', 'D10', 'Incenerimento a terra', 'D'),
  ('D11', 'D11', 'Incenerimento in mare', 'D'),
  ('D12', 'D12', 'Deposito permanente', 'D'),
  ('D13', 'D13', 'Raggruppamento preliminare prima di una delle operazioni di cui ai punti da D1 a D12', 'D'),
  ('D14', 'D14', 'Ricondizionamento preliminare prima di una delle operazioni di cui ai punti da D1 a D13', 'D'),
  ('D15', 'D15', 'Deposito preliminare prima di una delle operazioni di cui ai punti da D1 a D14', 'D')
GO
insert into cer (id, cer, descrizione) values
  (100, '150101', 'imballaggi di carta e cartone'), (101, '150102', 'imballaggi di plastica'),
  (102, '150103', 'imballaggi in legno'), (103, '150106', 'imballaggi in materiali misti'),
  (104, '160103', 'pneumatici fuori uso'), (105, '170101', 'cemento'),
  (106, '170107', 'miscugli di cemento, mattoni, mattonelle e ceramiche, diversi da quelli di cui alla voce 170106'),
  (107, '170201', 'legno'), (108, '170405', 'ferro e acciaio'),
  (109, '170504', 'terra e rocce, diverse da quelle di cui alla voce 170503'),
  (110, '170904', 'rifiuti misti dell''attività di costruzione e demolizione, diversi da quelli di cui alle voci 170901, 170902 e 170903'),
  (111, '200307', 'rifiuti ingombranti')
GO
insert into comuni (id, cap, comune, frazione, provincia, istatComune, istatProvincia) values
  (200, '38068', 'Rovereto', '', 'TN', '161', '022'), (201, '38068', 'Rovereto', 'Marco', 'TN', '161', '022'),
  (202, '38068', 'Rovereto', 'Lizzana', 'TN', '161', '022'), (203, '38060', 'Villa Lagarina', '', 'TN', '222', '022'),
  (204, '38060', 'Villa Lagarina', 'Pedersano', 'TN', '222', '022'), (205, '38060', 'Pomarolo', '', 'TN', '143', '022'),
  (206, '38060', 'Nogaredo', '', 'TN', '127', '022'), (207, '38060', 'Isera', '', 'TN', '098', '022'),
  (208, '38121', 'Trento', '', 'TN', '205', '022')
GO
insert into _tabelleMolti (id, nomeTabella, nomeTabellaMolti) values (300, 'formulari', 'formulari_recuperi'), (301, 'aziende', 'aziende_sedi')
GO
-- L'ultimo id dato: fnNewId lo incrementa per tutte le tabelle.
insert into _contatori (nome, valore) values ('id', 1000)
GO
