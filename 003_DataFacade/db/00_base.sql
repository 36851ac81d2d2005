-- FPSCModel database: the model, lookups, notes, version history, model files (export/import).
-- Conventions (every later file follows them):
--  * one function per stored procedure, named as the data layer calls it (unquoted);
--  * parameters named as the data layer's @Name without @, double-quoted, case kept; a parameter a caller
--    may leave off has a DEFAULT;
--  * result columns double-quoted, named as the callers read them;
--  * a procedure whose callers read several tables returns SETOF refcursor, one cursor per table;
--  * every table of a model's data has a "ModelID" uuid column: Model_D deletes and ExportData/ImportData
--    carry every such table without further listing. Keys among them, other than to "Model", are
--    DEFERRABLE INITIALLY DEFERRED so that an import may insert in any order.

CREATE TABLE "Lookup" (
	"LookupID" uuid PRIMARY KEY,
	"TypeCode" varchar(50) NOT NULL,
	"Code" varchar(50) NOT NULL,
	"Description" varchar(255) NOT NULL,
	"Information" text,
	"SortOrder" int NOT NULL DEFAULT 0
);

-- A lookup inserted without a key gets one made from its type and code, the same in every database, so
-- that model files hold keys that any copy of the database knows.
CREATE FUNCTION LookupKey() RETURNS trigger LANGUAGE plpgsql AS $$
BEGIN
	NEW."LookupID" := COALESCE(NEW."LookupID", md5(NEW."TypeCode" || '.' || NEW."Code")::uuid);
	RETURN NEW;
END $$;
CREATE TRIGGER "LookupKey" BEFORE INSERT ON "Lookup" FOR EACH ROW EXECUTE FUNCTION LookupKey();

CREATE TABLE "Model" (
	"ModelID" uuid PRIMARY KEY,
	"ModelName" varchar(255) NOT NULL,
	"CreatedBy" varchar(255) NOT NULL DEFAULT '',
	"DescriptionNotes" text NOT NULL DEFAULT '',
	"WoodPercentage" smallint,
	"CalculationType" uuid,
	"BoundaryType" uuid,
	"GwpMethane" numeric(10,2) NOT NULL DEFAULT 25,
	"GwpNitrous" numeric(10,2) NOT NULL DEFAULT 298,
	"CreatedDate" timestamp NOT NULL DEFAULT now()
);

CREATE TABLE "Note" (
	"NoteID" uuid PRIMARY KEY DEFAULT gen_random_uuid(),
	"ModelID" uuid NOT NULL REFERENCES "Model" ON DELETE CASCADE,
	"Element" varchar(50) NOT NULL,
	"Note" text NOT NULL DEFAULT '',
	UNIQUE ("ModelID", "Element")
);

CREATE TABLE "History" (
	"Version" varchar(20) PRIMARY KEY,
	"ReleaseDate" date NOT NULL,
	"Description" text NOT NULL
);

-- Server options set through sp_configure.
CREATE TABLE "ServerOption" (
	"Name" varchar(100) PRIMARY KEY,
	"Value" int NOT NULL
);

-- GetLookupList_S: @AllTypes gives one table per lookup type; otherwise one table, filtered by the type
-- code and the code when given.
CREATE FUNCTION GetLookupList_S("AllTypes" boolean DEFAULT false, "LookupTypeCode" text DEFAULT NULL,
	"LookupCode" text DEFAULT NULL) RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
DECLARE
	c refcursor;
	t text;
	n int := 0;
BEGIN
	IF "AllTypes" THEN
		FOR t IN SELECT DISTINCT l."TypeCode" FROM "Lookup" l ORDER BY 1 LOOP
			n := n + 1;
			c := 'lookup_' || n;
			OPEN c FOR SELECT l."LookupID", l."TypeCode", l."Code", l."Description", l."Information"
				FROM "Lookup" l WHERE l."TypeCode" = t ORDER BY l."SortOrder", l."Description";
			RETURN NEXT c;
		END LOOP;
	ELSE
		c := 'lookup_1';
		OPEN c FOR SELECT l."LookupID", l."TypeCode", l."Code", l."Description", l."Information"
			FROM "Lookup" l
			WHERE ("LookupTypeCode" IS NULL OR "LookupTypeCode" = '' OR l."TypeCode" = "LookupTypeCode")
				AND ("LookupCode" IS NULL OR "LookupCode" = '' OR l."Code" = "LookupCode")
			ORDER BY l."TypeCode", l."SortOrder", l."Description";
		RETURN NEXT c;
	END IF;
END $$;

CREATE FUNCTION Model_I("ModelName" text, OUT "ModelID" uuid) LANGUAGE plpgsql AS $$
BEGIN
	"ModelID" := gen_random_uuid();
	INSERT INTO "Model" ("ModelID", "ModelName") VALUES ("ModelID", "ModelName");
END $$;

CREATE FUNCTION Model_S("ModelId" uuid DEFAULT NULL) RETURNS TABLE ("ModelID" uuid, "ModelName" varchar,
	"CreatedBy" varchar, "DescriptionNotes" text, "WoodPercentage" smallint, "CalculationType" uuid,
	"BoundaryType" uuid, "BoundaryTypeCode" varchar, "GwpMethane" numeric, "GwpNitrous" numeric,
	"CreatedDate" timestamp) LANGUAGE sql AS $$
	SELECT m."ModelID", m."ModelName", m."CreatedBy", m."DescriptionNotes", m."WoodPercentage",
		m."CalculationType", m."BoundaryType", b."Code", m."GwpMethane", m."GwpNitrous", m."CreatedDate"
	FROM "Model" m LEFT JOIN "Lookup" b ON b."LookupID" = m."BoundaryType"
	WHERE $1 IS NULL OR m."ModelID" = $1
	ORDER BY m."CreatedDate"
$$;

-- Model_U: a parameter left off keeps the stored value.
CREATE FUNCTION Model_U("ModelID" uuid, "WoodPercentage" smallint DEFAULT NULL, "Methane" numeric DEFAULT NULL,
	"Nitrous" numeric DEFAULT NULL, "CreatedBy" text DEFAULT NULL, "DescriptionNotes" text DEFAULT NULL,
	"ModelName" text DEFAULT NULL, "CalculationType" uuid DEFAULT NULL, "BoundaryType" uuid DEFAULT NULL)
	RETURNS void LANGUAGE sql AS $$
	UPDATE "Model" SET
		"WoodPercentage" = COALESCE($2, "WoodPercentage"),
		"GwpMethane" = COALESCE($3, "GwpMethane"),
		"GwpNitrous" = COALESCE($4, "GwpNitrous"),
		"CreatedBy" = COALESCE($5, "CreatedBy"),
		"DescriptionNotes" = COALESCE($6, "DescriptionNotes"),
		"ModelName" = COALESCE($7, "ModelName"),
		"CalculationType" = COALESCE($8, "CalculationType"),
		"BoundaryType" = COALESCE($9, "BoundaryType")
	WHERE "ModelID" = $1
$$;

-- The tables that hold a model's data, the model's own table first.
CREATE FUNCTION ModelTables() RETURNS SETOF text LANGUAGE sql STABLE AS $$
	SELECT c.table_name::text FROM information_schema.columns c
		JOIN information_schema.tables t ON t.table_schema = c.table_schema AND t.table_name = c.table_name
	WHERE c.table_schema = 'public' AND c.column_name = 'ModelID' AND t.table_type = 'BASE TABLE'
	ORDER BY c.table_name <> 'Model', c.table_name
$$;

CREATE FUNCTION Model_D("ModelId" uuid) RETURNS void LANGUAGE plpgsql AS $$
DECLARE
	t text;
BEGIN
	SET CONSTRAINTS ALL DEFERRED;
	FOR t IN SELECT * FROM ModelTables() WHERE ModelTables <> 'Model' LOOP
		EXECUTE format('DELETE FROM %I WHERE "ModelID" = $1', t) USING "ModelId";
	END LOOP;
	DELETE FROM "Model" WHERE "Model"."ModelID" = "ModelId";
END $$;

-- ExportData: the whole model as one XML document, one <Table Name="..."> per table of its data.
CREATE FUNCTION ExportData("ModelId" uuid DEFAULT NULL) RETURNS TABLE ("XML" text) LANGUAGE plpgsql AS $$
DECLARE
	t text;
	doc text := '';
BEGIN
	FOR t IN SELECT * FROM ModelTables() LOOP
		doc := doc || xmlelement(name "Table", xmlattributes(t AS "Name"),
			query_to_xml(format('SELECT * FROM %I WHERE "ModelID" = %L', t, "ModelId"), false, false, ''))::text;
	END LOOP;
	RETURN QUERY SELECT '<?xml version="1.0" encoding="utf-8"?>' || xmlelement(name "FPSCModel", doc::xml)::text;
END $$;

-- ImportData: reads ExportData's XML back and returns the imported model's row (none when nothing imported).
CREATE FUNCTION ImportData("XML" text) RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
DECLARE
	doc xml := "XML"::xml;
	t text;
	cols text;
	id uuid;
	c refcursor := 'imported';
BEGIN
	SET CONSTRAINTS ALL DEFERRED;
	FOR t IN SELECT * FROM ModelTables() LOOP
		SELECT string_agg(format('%I %s PATH %L', column_name, format_type(a.atttypid, a.atttypmod), column_name), ', ' ORDER BY attnum)
			INTO cols
			FROM information_schema.columns ic JOIN pg_attribute a
				ON a.attrelid = format('%I', t)::regclass AND a.attname = ic.column_name
			WHERE ic.table_schema = 'public' AND ic.table_name = t;
		EXECUTE format('INSERT INTO %I SELECT * FROM XMLTABLE(%L PASSING $1 COLUMNS %s)',
			t, format('/FPSCModel/Table[@Name="%s"]/table/row', t), cols) USING doc;
	END LOOP;
	id := (xpath('/FPSCModel/Table[@Name="Model"]/table/row/ModelID/text()', doc))[1]::text::uuid;
	OPEN c FOR SELECT * FROM Model_S(id) WHERE id IS NOT NULL;
	RETURN NEXT c;
END $$;

CREATE FUNCTION Note_S("ModelID" uuid, "Element" text DEFAULT NULL) RETURNS TABLE ("NoteID" uuid, "ModelID" uuid,
	"Element" varchar, "Note" text) LANGUAGE sql AS $$
	SELECT n."NoteID", n."ModelID", n."Element", n."Note" FROM "Note" n
	WHERE n."ModelID" = $1 AND ($2 IS NULL OR n."Element" = $2) ORDER BY n."Element"
$$;

CREATE FUNCTION Notes_Save("ModelID" uuid, "Element" text, "Note" text) RETURNS void LANGUAGE sql AS $$
	INSERT INTO "Note" ("ModelID", "Element", "Note") VALUES ($1, $2, $3)
	ON CONFLICT ("ModelID", "Element") DO UPDATE SET "Note" = EXCLUDED."Note"
$$;

CREATE FUNCTION History_S() RETURNS TABLE ("Version" varchar, "ReleaseDate" date, "Description" text) LANGUAGE sql AS $$
	SELECT h."Version", h."ReleaseDate", h."Description" FROM "History" h ORDER BY h."ReleaseDate" DESC
$$;

-- sp_configure: records a server option (the SQL Server command's 'user instances enabled' among them).
CREATE FUNCTION sp_configure("configname" text, "configvalue" int) RETURNS void LANGUAGE sql AS $$
	INSERT INTO "ServerOption" ("Name", "Value") VALUES ($1, $2)
	ON CONFLICT ("Name") DO UPDATE SET "Value" = EXCLUDED."Value"
$$;

INSERT INTO "Lookup" ("TypeCode", "Code", "Description", "Information", "SortOrder") VALUES
	('BOUNDARYTYPE', 'CRADLETOGATE', 'Cradle-to-gate', 'From the forest to the mill gate', 1),
	('BOUNDARYTYPE', 'CRADLETOGRAVE', 'Cradle-to-grave', 'From the forest to the end of the products'' life', 2),
	('CALCTYPE', 'HALFLIFE', 'First-order decay from product half-lives', NULL, 1),
	('CALCTYPE', 'FRACTION100', 'Fraction remaining in use after 100 years', NULL, 2),
	('EMISSIONTYPE', 'DIRECT', 'Direct', 'Emissions from sources owned or controlled by the company', 1),
	('EMISSIONTYPE', 'INDIRECT', 'Indirect', 'Emissions from sources owned or controlled by another company', 2),
	('YESNO', 'YES', 'Yes', NULL, 1),
	('YESNO', 'NO', 'No', NULL, 2);

INSERT INTO "History" ("Version", "ReleaseDate", "Description") VALUES
	('1.0.0', '2010-06-01', 'First release: land-based carbon, carbon in products and manufacturing emissions.'),
	('1.1.0', '2011-03-01', 'Cradle-to-gate and cradle-to-grave boundaries; transportation, product use and end of life.'),
	('2.0.0', '2012-09-01', 'Avoided emissions, uncertainty, wood production calculator and PDF reports.');
