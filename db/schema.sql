-- Tables and columns the 15Gradi module reads and writes (plainest working form), on PostgreSQL.
-- codditt keys every company table; codes are varchar (char would pad values).

CREATE TABLE artico (
  codditt varchar(12) NOT NULL,
  ar_codart varchar(50) NOT NULL,
  ar_descr varchar(100) NOT NULL DEFAULT '',
  ar_unmis varchar(3) NOT NULL DEFAULT '',
  ar_unmis2 varchar(3) NOT NULL DEFAULT '',
  ar_confez2 varchar(3) NOT NULL DEFAULT '',
  ar_qtacon2 numeric(18,6) NOT NULL DEFAULT 0,
  ar_conver numeric(18,6) NOT NULL DEFAULT 0,
  ar_geslotti varchar(1) NOT NULL DEFAULT 'N',
  ar_codnomc varchar(20) NOT NULL DEFAULT '',
  ar_ultagg timestamp,
  ar_hhaltrevarieta varchar(250) NOT NULL DEFAULT '',
  ar_hhartsupero varchar(250) NOT NULL DEFAULT '',
  ar_hhattocert varchar(250) NOT NULL DEFAULT '',
  ar_hhcadd varchar(250) NOT NULL DEFAULT '',
  ar_hhchiavetelematico varchar(4000) NOT NULL DEFAULT '',
  ar_hhcodbiologico varchar(250) NOT NULL DEFAULT '',
  ar_hhcodcategoria varchar(250) NOT NULL DEFAULT '',
  ar_hhcodclassificazione varchar(250) NOT NULL DEFAULT '',
  ar_hhcodcolore varchar(250) NOT NULL DEFAULT '',
  ar_hhcodconf varchar(250) NOT NULL DEFAULT '',
  ar_hhcoddbvuotiforn varchar(250) NOT NULL DEFAULT '',
  ar_hhcoddopigp varchar(250) NOT NULL DEFAULT '',
  ar_hhcodebacchus varchar(250) NOT NULL DEFAULT '',
  ar_hhcodpartita varchar(250) NOT NULL DEFAULT '',
  ar_hhcodsottozona varchar(250) NOT NULL DEFAULT '',
  ar_hhcodstatofisico varchar(250) NOT NULL DEFAULT '',
  ar_hhcodtenorezucchero varchar(250) NOT NULL DEFAULT '',
  ar_hhcodvigna varchar(250) NOT NULL DEFAULT '',
  ar_hhcodzonaviticola varchar(250) NOT NULL DEFAULT '',
  ar_hhcpa varchar(250) NOT NULL DEFAULT '',
  ar_hhgruppouva varchar(250) NOT NULL DEFAULT '',
  ar_hhidtelematico varchar(250) NOT NULL DEFAULT '',
  ar_hhmetodope varchar(250) NOT NULL DEFAULT '',
  ar_hhmetodospu varchar(250) NOT NULL DEFAULT '',
  ar_hhnaturaspu varchar(250) NOT NULL DEFAULT '',
  ar_hhnumcertdop varchar(250) NOT NULL DEFAULT '',
  ar_hhorigineuve varchar(250) NOT NULL DEFAULT '',
  ar_hhprovenienza varchar(250) NOT NULL DEFAULT '',
  ar_hhtaric varchar(250) NOT NULL DEFAULT '',
  ar_hhtipoart varchar(250) NOT NULL DEFAULT '',
  ar_hhtipovinificazione varchar(250) NOT NULL DEFAULT '',
  ar_hhtipovino varchar(250) NOT NULL DEFAULT '',
  ar_hhtrattamento varchar(250) NOT NULL DEFAULT '',
  ar_hhannatalotto varchar(1) NOT NULL DEFAULT 'N',
  ar_hhstampadaa varchar(1) NOT NULL DEFAULT 'N',
  ar_hhstarimb varchar(1) NOT NULL DEFAULT 'N',
  ar_hhstarmaf varchar(1) NOT NULL DEFAULT 'N',
  ar_hhstarmcr varchar(1) NOT NULL DEFAULT 'N',
  ar_hhvalorizz varchar(1) NOT NULL DEFAULT 'N',
  ar_hhvuoto varchar(1) NOT NULL DEFAULT 'N',
  ar_hhannata integer NOT NULL DEFAULT 0,
  ar_hhcodcols integer NOT NULL DEFAULT 0,
  ar_hhcodcont integer NOT NULL DEFAULT 0,
  ar_hhcoddenom integer NOT NULL DEFAULT 0,
  ar_hhcodregione integer NOT NULL DEFAULT 0,
  ar_hhcodviti integer NOT NULL DEFAULT 0,
  ar_hhgginvecchiam integer NOT NULL DEFAULT 0,
  ar_hhgradacid numeric(18,6) NOT NULL DEFAULT 0,
  ar_hhgradalc numeric(18,6) NOT NULL DEFAULT 0,
  ar_hhgradalcpot numeric(18,6) NOT NULL DEFAULT 0,
  ar_hhgradalctot numeric(18,6) NOT NULL DEFAULT 0,
  ar_hhgradomin numeric(18,6) NOT NULL DEFAULT 0,
  ar_hhlitri numeric(18,6) NOT NULL DEFAULT 0,
  ar_hhmassavolumica numeric(18,6) NOT NULL DEFAULT 0,
  ar_hhpercannata numeric(18,6) NOT NULL DEFAULT 0,
  ar_hhpercigp numeric(18,6) NOT NULL DEFAULT 0,
  ar_hhpercsupdoc numeric(18,6) NOT NULL DEFAULT 0,
  ar_hhresa numeric(18,6) NOT NULL DEFAULT 0,
  ar_hhdatacertdop timestamp,
  PRIMARY KEY (codditt, ar_codart)
);

CREATE TABLE tabhhac (codditt varchar(12) NOT NULL, tb_codhhac varchar(30) NOT NULL, tb_deshhac varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhac));
CREATE TABLE tabhhbi (codditt varchar(12) NOT NULL, tb_codhhbi varchar(30) NOT NULL, tb_deshhbi varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhbi));
CREATE TABLE tabhhcd (codditt varchar(12) NOT NULL, tb_codhhcd integer NOT NULL, tb_deshhcd varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhcd));
CREATE TABLE tabhhcl (codditt varchar(12) NOT NULL, tb_codhhcl varchar(30) NOT NULL, tb_deshhcl varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhcl));
CREATE TABLE tabhhcn (codditt varchar(12) NOT NULL, tb_codhhcn integer NOT NULL, tb_deshhcn varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhcn));
CREATE TABLE tabhhco (codditt varchar(12) NOT NULL, tb_codhhco varchar(30) NOT NULL, tb_deshhco varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhco));
CREATE TABLE tabhhcr (codditt varchar(12) NOT NULL, tb_codhhcr integer NOT NULL, tb_deshhcr varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhcr));
CREATE TABLE tabhhct (codditt varchar(12) NOT NULL, tb_codhhct varchar(30) NOT NULL, tb_deshhct varchar(250) NOT NULL DEFAULT '', tb_unmis varchar(3) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhct));
CREATE TABLE tabhhcv (codditt varchar(12) NOT NULL, tb_codhhcv integer NOT NULL, tb_deshhcv varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhcv));
CREATE TABLE tabhhdi (codditt varchar(12) NOT NULL, tb_codhhdi varchar(30) NOT NULL, tb_deshhdi varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhdi));
CREATE TABLE tabhhdibe (codditt varchar(12) NOT NULL, tb_codhhdibe integer NOT NULL, tb_deshhdibe varchar(250) NOT NULL DEFAULT '', tb_utentews varchar(100) NOT NULL DEFAULT '', tb_passwordws varchar(100) NOT NULL DEFAULT '', tb_ultaggdopigp timestamp, PRIMARY KEY (codditt, tb_codhhdibe));
CREATE TABLE tabhheb (codditt varchar(12) NOT NULL, tb_codhheb varchar(30) NOT NULL, tb_deshheb varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhheb));
CREATE TABLE tabhhmp (codditt varchar(12) NOT NULL, tb_codhhmp varchar(30) NOT NULL, tb_deshhmp varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhmp));
CREATE TABLE tabhhmt (codditt varchar(12) NOT NULL, tb_codhhmt varchar(30) NOT NULL, tb_deshhmt varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhmt));
CREATE TABLE tabhhpe (codditt varchar(12) NOT NULL, tb_codhhpe varchar(30) NOT NULL, tb_deshhpe varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhpe));
CREATE TABLE tabhhpr (codditt varchar(12) NOT NULL, tb_codhhpr varchar(30) NOT NULL, tb_deshhpr varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhpr));
CREATE TABLE tabhhsf (codditt varchar(12) NOT NULL, tb_codhhsf varchar(30) NOT NULL, tb_deshhsf varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhsf));
CREATE TABLE tabhhsz (codditt varchar(12) NOT NULL, tb_codhhsz varchar(30) NOT NULL, tb_deshhsz varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhsz));
CREATE TABLE tabhhtr (codditt varchar(12) NOT NULL, tb_codhhtr varchar(30) NOT NULL, tb_deshhtr varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhtr));
CREATE TABLE tabhhtz (codditt varchar(12) NOT NULL, tb_codhhtz varchar(30) NOT NULL, tb_deshhtz varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhtz));
CREATE TABLE tabhhvg (codditt varchar(12) NOT NULL, tb_codhhvg varchar(30) NOT NULL, tb_deshhvg varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhvg));
CREATE TABLE tabhhvi (codditt varchar(12) NOT NULL, tb_codhhvi integer NOT NULL, tb_deshhvi varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhvi));
CREATE TABLE tabhhvr (codditt varchar(12) NOT NULL, tb_codhhvr varchar(30) NOT NULL, tb_deshhvr varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhvr));
CREATE TABLE tabhhzv (codditt varchar(12) NOT NULL, tb_codhhzv varchar(30) NOT NULL, tb_deshhzv varchar(250) NOT NULL DEFAULT '', PRIMARY KEY (codditt, tb_codhhzv));

CREATE TABLE tabhhpren (codditt varchar(12) NOT NULL, pe_codart varchar(50) NOT NULL, pe_codhhpe varchar(30) NOT NULL);
CREATE TABLE tabhhmetr (codditt varchar(12) NOT NULL, mt_codart varchar(50) NOT NULL, mt_codhhmt varchar(30) NOT NULL);
CREATE TABLE tabhhvari (codditt varchar(12) NOT NULL, vr_codart varchar(50) NOT NULL, vr_codhhvr varchar(30) NOT NULL, vr_percentuale numeric(18,6) NOT NULL DEFAULT 0);
CREATE TABLE tabhhpapr (codditt varchar(12) NOT NULL, pp_codart varchar(50) NOT NULL, pp_codhhpp varchar(3) NOT NULL);

CREATE TABLE movmag (codditt varchar(12) NOT NULL, mm_codart varchar(50) NOT NULL, mm_hhfltelematico varchar(1) NOT NULL DEFAULT 'N');
CREATE TABLE distbas (codditt varchar(12) NOT NULL, db_coddb varchar(50) NOT NULL, db_descr varchar(100) NOT NULL DEFAULT '', PRIMARY KEY (codditt, db_coddb));
CREATE TABLE regedit (re_profil varchar(50) NOT NULL, re_pc varchar(50) NOT NULL, re_detail varchar(50) NOT NULL, re_nomprop varchar(50) NOT NULL, re_valprop varchar(4000) NOT NULL DEFAULT '');
-- Validation of a telematic article: for an article with a telematic id, risultato names the
-- required fields of the 15Gradi tab that are empty; empty otherwise.
CREATE FUNCTION spvalidazionearticolotel(codditt varchar, codart varchar, INOUT risultato varchar) AS $$
DECLARE
  a artico%ROWTYPE;
BEGIN
  SELECT * INTO a FROM artico WHERE artico.codditt = spvalidazionearticolotel.codditt AND ar_codart = codart;
  IF NOT FOUND THEN
    risultato := 'Articolo ' || codart || ' inesistente.';
    RETURN;
  END IF;
  risultato := '';
  IF trim(a.ar_hhidtelematico) = '' THEN
    RETURN;
  END IF;
  SELECT string_agg(campo, ', ') INTO risultato FROM (VALUES
    ('Categoria', trim(a.ar_hhcodcategoria) = ''),
    ('Atto/Certificato', trim(a.ar_hhattocert) = ''),
    ('Classificazione', trim(a.ar_hhcodclassificazione) = ''),
    ('DOP-IGP', trim(a.ar_hhcoddopigp) = ''),
    ('E-Bacchus', trim(a.ar_hhcodebacchus) = ''),
    ('Provenienza', trim(a.ar_hhprovenienza) = ''),
    ('Origine uve', trim(a.ar_hhorigineuve) = ''),
    ('Zona viticola', trim(a.ar_hhcodzonaviticola) = ''),
    ('Altre varietà', trim(a.ar_hhaltrevarieta) = ''),
    ('Sottozona', trim(a.ar_hhcodsottozona) = ''),
    ('Vigna', trim(a.ar_hhcodvigna) = ''),
    ('Colore', trim(a.ar_hhcodcolore) = ''),
    ('Biologico', trim(a.ar_hhcodbiologico) = ''),
    ('Annata', a.ar_hhannata = 0),
    ('Percentuale annata', a.ar_hhpercannata = 0),
    ('Massa volumica', a.ar_hhmassavolumica = 0),
    ('Stato fisico', trim(a.ar_hhcodstatofisico) = ''),
    ('Data certificazione DOP', a.ar_hhdatacertdop IS NULL),
    ('Numero certificazione DOP', trim(a.ar_hhnumcertdop) = ''),
    ('Codice partita', trim(a.ar_hhcodpartita) = '')) AS v(campo, vuoto)
  WHERE vuoto;
  IF risultato IS NOT NULL THEN
    risultato := 'Campi obbligatori vuoti: ' || risultato;
  ELSE
    risultato := '';
  END IF;
END;
$$ LANGUAGE plpgsql;
