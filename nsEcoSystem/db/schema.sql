-- EcoSystem database (SQL Server; the stand-in stubs/SqlServer runs it on SQLite). Batches end with GO.
create table _users (id bigint not null primary key, username nvarchar(50) not null default '', password nvarchar(50) not null default '',
  isAdmin bit, isPrg bit)
GO
create table _list (id bigint not null primary key, nameList nvarchar(50) not null default '', code int, value nvarchar(200) not null default '')
GO
create table _contatori (nome nvarchar(50) not null primary key, valore bigint not null)
GO
create table _tabelleMolti (id bigint not null primary key, nomeTabella nvarchar(50) not null default '', nomeTabellaMolti nvarchar(50) not null default '')
GO
create table defaultValue (id bigint not null primary key, ragioneSociale nvarchar(200) not null default '',
  codiceFiscale nvarchar(20) not null default '', partitaIVA nvarchar(20) not null default '', autAlbo nvarchar(50) not null default '', autAlboData datetime,
  slIndirizzo nvarchar(200) not null default '', slNCivico nvarchar(20) not null default '', slCAP nvarchar(10) not null default '',
  slComune nvarchar(100) not null default '', slProvincia nvarchar(5) not null default '', slIstatComune nvarchar(10) not null default '',
  slIstatProvincia nvarchar(5) not null default '', slPrefTel nvarchar(10) not null default '', slTel nvarchar(20) not null default '',
  ulIndirizzo nvarchar(200) not null default '', ulNCivico nvarchar(20) not null default '', ulCAP nvarchar(10) not null default '',
  ulComune nvarchar(100) not null default '', ulProvincia nvarchar(5) not null default '', ulIstatComune nvarchar(10) not null default '',
  ulIstatProvincia nvarchar(5) not null default '', ulPrefTel nvarchar(10) not null default '', ulTel nvarchar(20) not null default '',
  ulIstatAttivita nvarchar(10) not null default '', ulRea nvarchar(20) not null default '', ulNAddetti int, ulMesiAttivita int,
  rapLegCognome nvarchar(100) not null default '', rapLegNome nvarchar(100) not null default '')
GO
create table aziende (id bigint not null primary key, codice int, ragioneSociale nvarchar(200) not null default '',
  codiceFiscale nvarchar(20) not null default '', partitaIVA nvarchar(20) not null default '', autAlbo nvarchar(50) not null default '', autAlboData datetime)
GO
create table aziende_sedi (id bigint not null primary key, id_Padre bigint, nRiga int, sedeLegale bit,
  indirizzo nvarchar(200) not null default '', nCivico nvarchar(20) not null default '', cap nvarchar(10) not null default '',
  comune nvarchar(100) not null default '', provincia nvarchar(5) not null default '', istatComune nvarchar(10) not null default '',
  istatProvincia nvarchar(5) not null default '')
GO
create table formulari (id bigint not null primary key, tipoRecord int, nRegistrazione int, dataRegistrazione datetime,
  nFormulario nvarchar(50) not null default '', dataFormulario datetime,
  id_Aziende__Pro bigint, proRagioneSociale nvarchar(200) not null default '', proCodiceFiscale nvarchar(20) not null default '',
  proAutAlbo nvarchar(50) not null default '', proAutAlboData datetime, proIndirizzo nvarchar(200) not null default '',
  proNCivico nvarchar(20) not null default '', proCAP nvarchar(10) not null default '', proComune nvarchar(100) not null default '',
  proProvincia nvarchar(5) not null default '', proIstatComune nvarchar(10) not null default '', proIstatProvincia nvarchar(5) not null default '',
  id_Aziende__Des bigint, desRagioneSociale nvarchar(200) not null default '', desCodiceFiscale nvarchar(20) not null default '',
  desAutAlbo nvarchar(50) not null default '', desAutAlboData datetime, desIndirizzo nvarchar(200) not null default '',
  desNCivico nvarchar(20) not null default '', desCAP nvarchar(10) not null default '', desComune nvarchar(100) not null default '',
  desProvincia nvarchar(5) not null default '', desIstatComune nvarchar(10) not null default '', desIstatProvincia nvarchar(5) not null default '',
  id_Aziende__Tra bigint, traRagioneSociale nvarchar(200) not null default '', traCodiceFiscale nvarchar(20) not null default '',
  traAutAlbo nvarchar(50) not null default '', traAutAlboData datetime, traIndirizzo nvarchar(200) not null default '',
  traNCivico nvarchar(20) not null default '', traCAP nvarchar(10) not null default '', traComune nvarchar(100) not null default '',
  traProvincia nvarchar(5) not null default '', traIstatComune nvarchar(10) not null default '', traIstatProvincia nvarchar(5) not null default '',
  id_Aziende__Int bigint, intRagioneSociale nvarchar(200) not null default '', intCodiceFiscale nvarchar(20) not null default '',
  intAutAlbo nvarchar(50) not null default '', intAutAlboData datetime, intIndirizzo nvarchar(200) not null default '',
  intNCivico nvarchar(20) not null default '', intCAP nvarchar(10) not null default '', intComune nvarchar(100) not null default '',
  intProvincia nvarchar(5) not null default '', intIstatComune nvarchar(10) not null default '', intIstatProvincia nvarchar(5) not null default '',
  cer nvarchar(10) not null default '', descrizioneCer nvarchar(500) not null default '', statoFisico int, classePericolosita int,
  carChimicoFisiche nvarchar(200) not null default '', nColli int, quantitaKg decimal(18,3), quantitaLitri decimal(18,3),
  quantitaMc decimal(18,3), quantitaKgVerificato decimal(18,3), pesoDaVerificare bit, normativaADR bit,
  percorso nvarchar(200) not null default '', annotazioni nvarchar(2000) not null default '', codAttivitaDest nvarchar(10) not null default '',
  traContoProprio bit, traStabilimento nvarchar(200) not null default '', traCognomeNome nvarchar(100) not null default '',
  traTarga nvarchar(20) not null default '', traTargaRimorchio nvarchar(20) not null default '', traDataInizioTrasporto datetime,
  scaricatoCompletamente bit, stringaCarico nvarchar(1000) not null default '')
GO
create table formulari_recuperi (id bigint not null primary key, id_Padre bigint, cer__R nvarchar(10) not null default '',
  dataRegistrazione__R datetime, quantitaKg__R decimal(18,3), nRegistrazione__R int, scaricatoCompletamente bit)
GO
create table riferimentiCarichi (id bigint not null primary key, id_formulari__C bigint, id_Formulari__S bigint, quantitaKg decimal(18,3))
GO
create table correzioniGiacenze (id bigint not null primary key, data datetime, cer nvarchar(10) not null default '', quantitaKg decimal(18,3))
GO
create table cer (id bigint not null primary key, cer nvarchar(10) not null default '', descrizione nvarchar(500) not null default '')
GO
create table comuni (id bigint not null primary key, cap nvarchar(10) not null default '', comune nvarchar(100) not null default '',
  frazione nvarchar(100) not null default '', provincia nvarchar(5) not null default '', istatComune nvarchar(10) not null default '',
  istatProvincia nvarchar(5) not null default '')
GO
create table attivitaImpiantiDestinazione (id nvarchar(10) not null primary key, codice nvarchar(10) not null default '',
  descrizione nvarchar(500) not null default '', rda nvarchar(1) not null default '')
GO
-- Il registro di carico/scarico: i formulari e, come carichi, i recuperi che hanno un cer.
create view vRegistroCS as
  select id, tipoRecord, dataRegistrazione, nRegistrazione, cer, quantitaKg, quantitaKgVerificato from formulari
  union all
  select id, 0, dataRegistrazione__R, nRegistrazione__R, cer__R, quantitaKg__R, null from formulari_recuperi where cer__R <> ''
GO
-- I carichi per cer registrati tra due date.
create function fTotaleCarichi(@dataI datetime, @dataF datetime) returns table as return (
  select cer, sum(case when quantitaKgVerificato is not null then quantitaKgVerificato else quantitaKg end) as totale
  from vRegistroCS where tipoRecord = 0 and dataRegistrazione between @dataI and @dataF group by cer)
GO
