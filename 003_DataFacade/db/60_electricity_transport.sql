-- Electricity and steam bought (imports) and transportation of freight and people.
-- Emission factors are kg CO2 per MWh (electricity, steam) and kg CO2 per tonne-km or passenger-km (transport);
-- emissions are tonnes CO2 per year. A row's factor is the default of its choices until the user types another:
-- the stored "EmissionFactor" stays empty while it follows the default.

-- Countries and regions with their default factors for electricity from the grid and for purchased steam.
CREATE TABLE "ElectricityCountry" (
	"CountryID" uuid PRIMARY KEY,
	"Country" varchar(255) NOT NULL,
	"ElectricityFactor" numeric(18,4) NOT NULL,
	"SteamFactor" numeric(18,4) NOT NULL,
	"SortOrder" int NOT NULL DEFAULT 0
);

-- Transportation modes with their default factors.
CREATE TABLE "TransportationLookup" (
	"TransportationLookupID" uuid PRIMARY KEY,
	"Description" varchar(255) NOT NULL,
	"EmissionFactor" numeric(18,4) NOT NULL,
	"SortOrder" int NOT NULL DEFAULT 0
);

CREATE TABLE "ElectricityEmission" (
	"ElectricityEmissionID" uuid PRIMARY KEY DEFAULT gen_random_uuid(),
	"ModelID" uuid NOT NULL REFERENCES "Model" ON DELETE CASCADE,
	"Description" varchar(255) NOT NULL DEFAULT '',
	"PowerTypeID" uuid,
	"CountryID" uuid,
	"EmissionFactor" numeric(18,4),
	"Quantity" numeric(18,4) NOT NULL DEFAULT 0,
	"Explanation" text NOT NULL DEFAULT '',
	"OwnershipID" uuid,
	"CreatedDate" timestamp NOT NULL DEFAULT clock_timestamp()
);

CREATE TABLE "Transportation" (
	"TransportationID" uuid PRIMARY KEY DEFAULT gen_random_uuid(),
	"ModelID" uuid NOT NULL REFERENCES "Model" ON DELETE CASCADE,
	"Description" varchar(255) NOT NULL DEFAULT '',
	"FreightTypeID" uuid,
	"TransportationTypeID" uuid,
	"Amount" numeric(18,4) NOT NULL DEFAULT 0,
	"OneWayDistance" numeric(18,4) NOT NULL DEFAULT 0,
	"EmissionTypeID" uuid,
	"EmissionFactor" numeric(18,4),
	"CreatedDate" timestamp NOT NULL DEFAULT clock_timestamp()
);

-- The default factor of a power type (by its code) bought in a country.
CREATE FUNCTION ElectricityDefaultFactor("PowerTypeID" uuid, "CountryID" uuid) RETURNS numeric LANGUAGE sql STABLE AS $$
	SELECT COALESCE((SELECT CASE p."Code" WHEN 'ELECTRICITY' THEN c."ElectricityFactor" WHEN 'STEAM' THEN c."SteamFactor" END
		FROM "Lookup" p, "ElectricityCountry" c WHERE p."LookupID" = $1 AND c."CountryID" = $2), 0)
$$;

-- Every import with its default factor, the factor used and its emissions; the descriptions of its choices.
CREATE VIEW "ElectricityFigures" AS
SELECT x.*, round(x."Quantity" * x."EmissionFactorUsed" / 1000, 4) AS "Total"
FROM (SELECT e."ElectricityEmissionID", e."ModelID", e."Description",
		COALESCE(e."PowerTypeID", '00000000-0000-0000-0000-000000000000') AS "PowerTypeID", COALESCE(p."Code", '') AS "PowerTypeCode",
		COALESCE(p."Description", '') AS "PowerType",
		COALESCE(e."CountryID", '00000000-0000-0000-0000-000000000000') AS "CountryID", COALESCE(c."Country", '') AS "Country",
		COALESCE(e."OwnershipID", '00000000-0000-0000-0000-000000000000') AS "OwnershipID", COALESCE(o."Code", '') AS "OwnershipCode",
		COALESCE(o."Description", '') AS "Ownership",
		e."Quantity", e."Explanation", e."CreatedDate",
		ElectricityDefaultFactor(e."PowerTypeID", e."CountryID") AS "DefaultFactor",
		COALESCE(e."EmissionFactor", ElectricityDefaultFactor(e."PowerTypeID", e."CountryID")) AS "EmissionFactorUsed"
	FROM "ElectricityEmission" e
		LEFT JOIN "Lookup" p ON p."LookupID" = e."PowerTypeID"
		LEFT JOIN "ElectricityCountry" c ON c."CountryID" = e."CountryID"
		LEFT JOIN "Lookup" o ON o."LookupID" = e."OwnershipID") x;

-- ElectricityEmissions_S: four tables: 0 the electricity imports and 1 the steam imports (reports), 2 the totals
-- (Electricity, Steam, Total, then Scope 2 for facilities the company owns or controls, where an import without
-- ownership is counted, and Scope 3 for the others), 3 every import (the screen).
CREATE FUNCTION ElectricityEmissions_S("ModelID" uuid) RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
DECLARE
	c0 refcursor := 'electricity';
	c1 refcursor := 'steam';
	c2 refcursor := 'totals';
	c3 refcursor := 'imports';
BEGIN
	OPEN c0 FOR SELECT f."ElectricityEmissionID", f."Description", f."PowerType", f."Country", f."Quantity",
			f."DefaultFactor", f."EmissionFactorUsed" AS "EmissionFactor", f."Total", f."Ownership", f."Explanation"
		FROM "ElectricityFigures" f WHERE f."ModelID" = ElectricityEmissions_S."ModelID" AND f."PowerTypeCode" = 'ELECTRICITY'
		ORDER BY f."CreatedDate";
	RETURN NEXT c0;
	OPEN c1 FOR SELECT f."ElectricityEmissionID", f."Description", f."PowerType", f."Country", f."Quantity",
			f."DefaultFactor", f."EmissionFactorUsed" AS "EmissionFactor", f."Total", f."Ownership", f."Explanation"
		FROM "ElectricityFigures" f WHERE f."ModelID" = ElectricityEmissions_S."ModelID" AND f."PowerTypeCode" = 'STEAM'
		ORDER BY f."CreatedDate";
	RETURN NEXT c1;
	OPEN c2 FOR SELECT v."Description", v."Total" FROM (
		SELECT 1 AS n, 'Electricity' AS "Description", COALESCE(sum(f."Total") FILTER (WHERE f."PowerTypeCode" = 'ELECTRICITY'), 0) AS "Total"
			FROM "ElectricityFigures" f WHERE f."ModelID" = ElectricityEmissions_S."ModelID"
		UNION ALL
		SELECT 2, 'Steam', COALESCE(sum(f."Total") FILTER (WHERE f."PowerTypeCode" = 'STEAM'), 0)
			FROM "ElectricityFigures" f WHERE f."ModelID" = ElectricityEmissions_S."ModelID"
		UNION ALL
		SELECT 3, 'Total', COALESCE(sum(f."Total"), 0)
			FROM "ElectricityFigures" f WHERE f."ModelID" = ElectricityEmissions_S."ModelID"
		UNION ALL
		SELECT 4, 'Scope 2', COALESCE(sum(f."Total") FILTER (WHERE f."OwnershipCode" <> 'NOTOWNED'), 0)
			FROM "ElectricityFigures" f WHERE f."ModelID" = ElectricityEmissions_S."ModelID"
		UNION ALL
		SELECT 5, 'Scope 3', COALESCE(sum(f."Total") FILTER (WHERE f."OwnershipCode" = 'NOTOWNED'), 0)
			FROM "ElectricityFigures" f WHERE f."ModelID" = ElectricityEmissions_S."ModelID") v
		ORDER BY v.n;
	RETURN NEXT c2;
	OPEN c3 FOR SELECT f."ElectricityEmissionID", f."ModelID", f."Description", f."PowerTypeID", f."PowerType",
			f."CountryID", f."Country", f."Quantity", f."DefaultFactor", f."EmissionFactorUsed" AS "EmissionFactor",
			f."Total", f."OwnershipID", f."Ownership", f."Explanation"
		FROM "ElectricityFigures" f WHERE f."ModelID" = ElectricityEmissions_S."ModelID"
		ORDER BY f."CreatedDate";
	RETURN NEXT c3;
END $$;

-- A factor sent that is empty, zero or the row's current default follows the default.
CREATE FUNCTION ElectricityEmissions_I("ModelID" uuid, "PowerTypeID" uuid DEFAULT NULL, "CountryID" uuid DEFAULT NULL,
	"EmissionFactor" numeric DEFAULT NULL, "Quantity" numeric DEFAULT NULL, "Explanation" text DEFAULT NULL,
	"OwnershipID" uuid DEFAULT NULL, "Description" text DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
	INSERT INTO "ElectricityEmission" ("ModelID", "PowerTypeID", "CountryID", "EmissionFactor", "Quantity", "Explanation",
		"OwnershipID", "Description")
	VALUES ($1, NULLIF($2, '00000000-0000-0000-0000-000000000000'), NULLIF($3, '00000000-0000-0000-0000-000000000000'),
		NULLIF($4, 0), COALESCE($5, 0), COALESCE($6, ''), NULLIF($7, '00000000-0000-0000-0000-000000000000'), COALESCE($8, ''))
$$;

CREATE FUNCTION ElectricityEmissions_U("ElectricityEmissionID" uuid, "PowerTypeID" uuid DEFAULT NULL,
	"CountryID" uuid DEFAULT NULL, "EmissionFactor" numeric DEFAULT NULL, "Quantity" numeric DEFAULT NULL,
	"Explanation" text DEFAULT NULL, "OwnershipID" uuid DEFAULT NULL, "Description" text DEFAULT NULL)
	RETURNS void LANGUAGE sql AS $$
	UPDATE "ElectricityEmission" SET
		"PowerTypeID" = NULLIF($2, '00000000-0000-0000-0000-000000000000'),
		"CountryID" = NULLIF($3, '00000000-0000-0000-0000-000000000000'),
		"EmissionFactor" = CASE WHEN $4 IS NULL OR $4 = 0
			OR $4 = ElectricityDefaultFactor("PowerTypeID", "CountryID") THEN NULL ELSE $4 END,
		"Quantity" = COALESCE($5, 0),
		"Explanation" = COALESCE($6, ''),
		"OwnershipID" = NULLIF($7, '00000000-0000-0000-0000-000000000000'),
		"Description" = COALESCE($8, '')
	WHERE "ElectricityEmissionID" = $1
$$;

CREATE FUNCTION ElectricityEmissions_D("ElectricityEmissionID" uuid) RETURNS void LANGUAGE sql AS $$
	DELETE FROM "ElectricityEmission" WHERE "ElectricityEmissionID" = $1
$$;

CREATE FUNCTION ElectricityEmissionFactors_S() RETURNS TABLE ("CountryID" uuid, "Country" varchar,
	"ElectricityFactor" numeric, "SteamFactor" numeric) LANGUAGE sql STABLE AS $$
	SELECT c."CountryID", c."Country", c."ElectricityFactor", c."SteamFactor" FROM "ElectricityCountry" c
	ORDER BY c."SortOrder", c."Country"
$$;

-- Every shipment with its factor and emissions: amount x one-way distance x factor.
CREATE VIEW "TransportationFigures" AS
SELECT x.*, round(x."Amount" * x."OneWayDistance" * x."EmissionFactor" / 1000, 4) AS "Total"
FROM (SELECT t."TransportationID", t."ModelID", t."Description",
		COALESCE(t."FreightTypeID", '00000000-0000-0000-0000-000000000000') AS "FreightTypeID",
		COALESCE(f."Description", '') AS "FreightType",
		COALESCE(t."TransportationTypeID", '00000000-0000-0000-0000-000000000000') AS "TransportationTypeID",
		COALESCE(l."Description", '') AS "TransportationType",
		COALESCE(t."EmissionTypeID", '00000000-0000-0000-0000-000000000000') AS "EmissionTypeID",
		COALESCE(e."Description", '') AS "EmissionType", COALESCE(e."Code", '') AS "EmissionTypeCode",
		t."Amount", t."OneWayDistance", COALESCE(t."EmissionFactor", l."EmissionFactor", 0) AS "EmissionFactor",
		COALESCE(l."EmissionFactor", 0) AS "DefaultFactor", t."CreatedDate"
	FROM "Transportation" t
		LEFT JOIN "Lookup" f ON f."LookupID" = t."FreightTypeID"
		LEFT JOIN "TransportationLookup" l ON l."TransportationLookupID" = t."TransportationTypeID"
		LEFT JOIN "Lookup" e ON e."LookupID" = t."EmissionTypeID") x;

CREATE FUNCTION Transportation_S("ModelID" uuid) RETURNS TABLE ("TransportationID" uuid, "ModelID" uuid,
	"Description" varchar, "FreightTypeID" uuid, "FreightType" varchar, "TransportationTypeID" uuid,
	"TransportationType" varchar, "EmissionTypeID" uuid, "EmissionType" varchar, "Amount" numeric,
	"OneWayDistance" numeric, "EmissionFactor" numeric, "DefaultFactor" numeric, "Total" numeric) LANGUAGE sql STABLE AS $$
	SELECT t."TransportationID", t."ModelID", t."Description", t."FreightTypeID", t."FreightType", t."TransportationTypeID",
		t."TransportationType", t."EmissionTypeID", t."EmissionType", t."Amount", t."OneWayDistance", t."EmissionFactor",
		t."DefaultFactor", t."Total"
	FROM "TransportationFigures" t WHERE t."ModelID" = $1 ORDER BY t."CreatedDate"
$$;

CREATE FUNCTION Transportation_I("ModelID" uuid, "Description" text DEFAULT NULL, "FreightTypeID" uuid DEFAULT NULL,
	"TrasportationTypeID" uuid DEFAULT NULL, "Amount" numeric DEFAULT NULL, "OneWayDistance" numeric DEFAULT NULL,
	"EmissionTypeID" uuid DEFAULT NULL, "EmissionFactor" numeric DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
	INSERT INTO "Transportation" ("ModelID", "Description", "FreightTypeID", "TransportationTypeID", "Amount",
		"OneWayDistance", "EmissionTypeID", "EmissionFactor")
	VALUES ($1, COALESCE($2, ''), NULLIF($3, '00000000-0000-0000-0000-000000000000'),
		NULLIF($4, '00000000-0000-0000-0000-000000000000'), COALESCE($5, 0), COALESCE($6, 0),
		NULLIF($7, '00000000-0000-0000-0000-000000000000'), NULLIF($8, 0))
$$;

-- A factor sent that is empty, zero or the current mode's default follows the mode's default.
CREATE FUNCTION Transportation_U("TransportationID" uuid, "Description" text DEFAULT NULL, "FreightTypeID" uuid DEFAULT NULL,
	"TransportationTypeID" uuid DEFAULT NULL, "Amount" numeric DEFAULT NULL, "OneWayDistance" numeric DEFAULT NULL,
	"EmissionTypeID" uuid DEFAULT NULL, "EmissionFactor" numeric DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
	UPDATE "Transportation" SET
		"Description" = COALESCE($2, ''),
		"FreightTypeID" = NULLIF($3, '00000000-0000-0000-0000-000000000000'),
		"TransportationTypeID" = NULLIF($4, '00000000-0000-0000-0000-000000000000'),
		"Amount" = COALESCE($5, 0),
		"OneWayDistance" = COALESCE($6, 0),
		"EmissionTypeID" = NULLIF($7, '00000000-0000-0000-0000-000000000000'),
		"EmissionFactor" = CASE WHEN $8 IS NULL OR $8 = 0 OR $8 = (SELECT l."EmissionFactor" FROM "TransportationLookup" l
			WHERE l."TransportationLookupID" = "TransportationTypeID") THEN NULL ELSE $8 END
	WHERE "TransportationID" = $1
$$;

CREATE FUNCTION Transportation_D("TransportationID" uuid) RETURNS void LANGUAGE sql AS $$
	DELETE FROM "Transportation" WHERE "TransportationID" = $1
$$;

CREATE FUNCTION TransportationLookup_S() RETURNS TABLE ("TransportationLookupID" uuid, "Description" varchar,
	"EmissionFactor" numeric) LANGUAGE sql STABLE AS $$
	SELECT l."TransportationLookupID", l."Description", l."EmissionFactor" FROM "TransportationLookup" l
	ORDER BY l."SortOrder", l."Description"
$$;

-- TransportationTotal_S: the shipments by freight type and emission type, then the 'Total' row. A shipment without
-- an emission type counts as indirect. Unless the model is cradle-to-grave, final products are not counted in the total.
CREATE FUNCTION TransportationTotal_S("ModelID" uuid) RETURNS TABLE ("FreightType" varchar, "EmissionType" varchar,
	"TotalAmount" numeric, "Total" numeric, "Direct" numeric, "Indirect" numeric) LANGUAGE sql STABLE AS $$
	WITH t AS (
		SELECT f.*, f."FreightType" = 'Final Products' AND COALESCE((SELECT b."Code" FROM "Model" m
			JOIN "Lookup" b ON b."LookupID" = m."BoundaryType" WHERE m."ModelID" = f."ModelID"), '') <> 'CRADLETOGRAVE' AS "Excluded"
		FROM "TransportationFigures" f WHERE f."ModelID" = $1)
	SELECT x."FreightType", x."EmissionType", x."TotalAmount", x."Total", x."Direct", x."Indirect" FROM (
		SELECT t."FreightType", t."EmissionType", sum(t."Amount") AS "TotalAmount", sum(t."Total") AS "Total",
			COALESCE(sum(t."Total") FILTER (WHERE t."EmissionTypeCode" = 'DIRECT'), 0) AS "Direct",
			COALESCE(sum(t."Total") FILTER (WHERE t."EmissionTypeCode" <> 'DIRECT'), 0) AS "Indirect", 0 AS n
		FROM t GROUP BY t."FreightType", t."EmissionType"
		UNION ALL
		SELECT 'Total', '', COALESCE(sum(t."Amount") FILTER (WHERE NOT t."Excluded"), 0),
			COALESCE(sum(t."Total") FILTER (WHERE NOT t."Excluded"), 0),
			COALESCE(sum(t."Total") FILTER (WHERE NOT t."Excluded" AND t."EmissionTypeCode" = 'DIRECT'), 0),
			COALESCE(sum(t."Total") FILTER (WHERE NOT t."Excluded" AND t."EmissionTypeCode" <> 'DIRECT'), 0), 1
		FROM t) x
	ORDER BY x.n, x."FreightType", x."EmissionType"
$$;

-- Seed data.
INSERT INTO "Lookup" ("LookupID", "TypeCode", "Code", "Description", "Information", "SortOrder")
SELECT md5(t || '.' || c)::uuid, t, c, d, i, s FROM (VALUES
	('POWERTYPE', 'ELECTRICITY', 'Electricity', 'Electricity bought from the grid or from another company, in MWh/yr', 1),
	('POWERTYPE', 'STEAM', 'Steam', 'Steam or hot water bought from another company, in MWh/yr', 2),
	('FACILITYOWNERSHIP', 'OWNED', 'Owned or controlled by the company', 'Emissions of the energy bought are scope 2', 1),
	('FACILITYOWNERSHIP', 'NOTOWNED', 'Not owned or controlled by the company', 'Emissions of the energy bought are scope 3', 2),
	('FREIGHTTYPE', 'WOOD', 'Wood and fiber', 'Roundwood, chips and recovered fiber brought to the mill, in tonnes/yr', 1),
	('FREIGHTTYPE', 'RAWMATERIALS', 'Other raw materials and fuels', 'Chemicals, fillers and fuels brought to the mill, in tonnes/yr', 2),
	('FREIGHTTYPE', 'FINALPRODUCTS', 'Final Products', 'Products shipped to customers, in tonnes/yr', 3),
	('FREIGHTTYPE', 'PASSENGERS', 'Employee travel', 'Commuting and business travel, in passengers/yr', 4)
) v (t, c, d, i, s);

INSERT INTO "ElectricityCountry" ("CountryID", "Country", "ElectricityFactor", "SteamFactor", "SortOrder")
SELECT md5('country:' || c)::uuid, c, e, s, n FROM (VALUES
	('United States', 430, 252, 1),
	('Canada', 130, 252, 2),
	('Mexico', 450, 252, 3),
	('Brazil', 90, 252, 4),
	('Chile', 400, 252, 5),
	('United Kingdom', 230, 252, 6),
	('Germany', 380, 252, 7),
	('France', 60, 252, 8),
	('Sweden', 15, 252, 9),
	('Finland', 100, 252, 10),
	('Norway', 10, 252, 11),
	('China', 580, 252, 12),
	('Japan', 470, 252, 13),
	('India', 710, 252, 14),
	('Indonesia', 760, 252, 15),
	('Australia', 660, 252, 16),
	('New Zealand', 110, 252, 17),
	('South Africa', 900, 252, 18),
	('World average', 480, 252, 19)
) v (c, e, s, n);

INSERT INTO "TransportationLookup" ("TransportationLookupID", "Description", "EmissionFactor", "SortOrder")
SELECT md5('transport:' || d)::uuid, d, f, n FROM (VALUES
	('Truck', 0.0620, 1),
	('Rail', 0.0220, 2),
	('Barge', 0.0310, 3),
	('Ocean-going ship', 0.0120, 4),
	('Air freight', 0.6020, 5),
	('Passenger car (per passenger)', 0.1700, 6),
	('Bus (per passenger)', 0.0800, 7),
	('Air travel (per passenger)', 0.1500, 8)
) v (d, f, n);
