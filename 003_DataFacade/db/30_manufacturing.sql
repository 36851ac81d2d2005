-- Element 3, Manufacturing emissions: combustion sources and their fuels (the GHG fuel calculator),
-- imports and exports of greenhouse gases, and methane from manufacturing wastes sent to landfill.
-- Units: fuel quantities in GJ LHV/yr; fuel factors in kg gas/GJ LHV; emissions in tonnes CO2 eq./yr.
-- The Other element reads "EmissionFuel" (FuelLookupID, Quantity, PrecombustionEmissionFactors: upstream
-- kg CO2 eq./GJ, first taken from the fuel's "PreCombustionFactor") and "FuelLookup" (FuelName).

CREATE TABLE "FuelLookup" (
	"FuelLookupID" uuid PRIMARY KEY,
	"FuelName" varchar(255) NOT NULL,
	"CO2Factor" numeric(18,6) NOT NULL,
	"CH4Factor" numeric(18,6) NOT NULL,
	"N2OFactor" numeric(18,6) NOT NULL,
	"BiomassFuel" boolean NOT NULL DEFAULT false,
	"PreCombustionFactor" numeric(18,6) NOT NULL DEFAULT 0,
	"SortOrder" int NOT NULL DEFAULT 0
);

CREATE TABLE "Emission" (
	"EmissionID" uuid PRIMARY KEY,
	"ModelID" uuid NOT NULL REFERENCES "Model" ON DELETE CASCADE,
	"SourceName" varchar(255) NOT NULL DEFAULT '',
	"EmissionType" uuid,
	-- typed in; used while the source has no fuels
	"CO2eq" numeric(18,6) NOT NULL DEFAULT 0,
	"BiomassCO2eq" numeric(18,6) NOT NULL DEFAULT 0,
	"CreatedDate" timestamp NOT NULL DEFAULT clock_timestamp()
);

CREATE TABLE "EmissionFuel" (
	"EmissionFuelID" uuid PRIMARY KEY,
	"ModelID" uuid NOT NULL REFERENCES "Model" ON DELETE CASCADE,
	"EmissionID" uuid NOT NULL REFERENCES "Emission" ON DELETE CASCADE DEFERRABLE INITIALLY DEFERRED,
	"FuelLookupID" uuid NOT NULL REFERENCES "FuelLookup",
	"Quantity" numeric(18,4) NOT NULL DEFAULT 0,
	"CO2Emission" numeric(18,6) NOT NULL DEFAULT 0,
	"CH4Emission" numeric(18,6) NOT NULL DEFAULT 0,
	"N2OEmission" numeric(18,6) NOT NULL DEFAULT 0,
	"PrecombustionEmissionFactors" numeric(18,6) NOT NULL DEFAULT 0,
	"CreatedDate" timestamp NOT NULL DEFAULT clock_timestamp()
);

CREATE TABLE "EmissionImport" (
	"EmissionImportID" uuid PRIMARY KEY DEFAULT gen_random_uuid(),
	"ModelID" uuid NOT NULL REFERENCES "Model" ON DELETE CASCADE,
	"Description" varchar(255) NOT NULL DEFAULT '',
	"Quantity" numeric(18,4) NOT NULL DEFAULT 0,
	"ImportExport" uuid,
	"CreatedDate" timestamp NOT NULL DEFAULT clock_timestamp()
);

INSERT INTO "Lookup" ("LookupID", "TypeCode", "Code", "Description", "Information", "SortOrder")
SELECT md5(t || '.' || c)::uuid, t, c, d, i, s FROM (VALUES
	('IMPEXPFLAG', 'IMPORT', 'Import', 'Greenhouse gases brought into the facility, in tonnes CO2 eq./yr', 1),
	('IMPEXPFLAG', 'EXPORT', 'Export', 'Greenhouse gases sent out of the facility, in tonnes CO2 eq./yr', 2)
) v (t, c, d, i, s);

-- Stationary combustion defaults in manufacturing (kg/GJ LHV); upstream (pre-combustion) kg CO2 eq./GJ.
INSERT INTO "FuelLookup" ("FuelLookupID", "FuelName", "CO2Factor", "CH4Factor", "N2OFactor", "BiomassFuel",
	"PreCombustionFactor", "SortOrder")
SELECT md5('FUEL.' || n)::uuid, n, co2, ch4, n2o, bio, pre, s FROM (VALUES
	('Natural gas', 56.1, 0.001, 0.0001, false, 7.5, 1),
	('Residual fuel oil', 77.4, 0.003, 0.0006, false, 9.5, 2),
	('Distillate fuel oil (diesel)', 74.1, 0.003, 0.0006, false, 13.0, 3),
	('Liquefied petroleum gas', 63.1, 0.001, 0.0001, false, 8.0, 4),
	('Bituminous coal', 94.6, 0.01, 0.0015, false, 6.0, 5),
	('Petroleum coke', 97.5, 0.003, 0.0006, false, 9.0, 6),
	('Wood and wood waste', 112.0, 0.03, 0.004, true, 0, 7),
	('Black liquor', 95.3, 0.003, 0.002, true, 0, 8),
	('Biogas', 54.6, 0.001, 0.0001, true, 0, 9)
) v (n, co2, ch4, n2o, bio, pre, s);

-- Rounds as the program's Decimal.Round does: a value halfway between goes to the even neighbour.
CREATE FUNCTION RoundHalfEven(x numeric, places int) RETURNS numeric LANGUAGE sql IMMUTABLE AS $$
	SELECT CASE WHEN abs(x * power(10::numeric, places) - trunc(x * power(10::numeric, places))) = 0.5 AND trunc(x * power(10::numeric, places)) % 2 = 0
		THEN round(trunc(x * power(10::numeric, places)) / power(10::numeric, places), places) ELSE round(x, places) END
$$;

-- A fuel's emissions with its model's GWP values, as the fuel calculator shows them: gases in tonnes
-- (GJ x kg/GJ / 1000), CO2 eq. = CO2 + CH4 x GWP CH4 + N2O x GWP N2O rounded to 2 places, the CO2 of a
-- biomass fuel counted apart as biomass CO2.
CREATE VIEW "EmissionFuelFigures" AS
SELECT f.*, l."FuelName", l."BiomassFuel",
	RoundHalfEven(CASE WHEN l."BiomassFuel" THEN 0 ELSE f."Quantity" * f."CO2Emission" / 1000 END
		+ f."Quantity" * f."CH4Emission" / 1000 * m."GwpMethane" + f."Quantity" * f."N2OEmission" / 1000 * m."GwpNitrous", 2) AS "CO2Eq",
	RoundHalfEven(CASE WHEN l."BiomassFuel" THEN f."Quantity" * f."CO2Emission" / 1000 ELSE 0 END, 2) AS "BiomassCO2Eq"
FROM "EmissionFuel" f
JOIN "FuelLookup" l ON l."FuelLookupID" = f."FuelLookupID"
JOIN "Model" m ON m."ModelID" = f."ModelID";

-- A source's figures: the sums of its fuels, or the figures typed in while it has none.
CREATE VIEW "EmissionFigures" AS
SELECT e."EmissionID", e."ModelID", e."SourceName", e."EmissionType", e."CreatedDate", s."SumFuelsBurned",
	CASE WHEN s."FuelCount" > 0 THEN s."SumCO2Eq" ELSE e."CO2eq" END AS "SumCO2Eq",
	CASE WHEN s."FuelCount" > 0 THEN s."SumBiomassCO2Eq" ELSE e."BiomassCO2eq" END AS "BiomassCO2eq"
FROM "Emission" e
LEFT JOIN (SELECT f."EmissionID", count(*) AS "FuelCount", sum(f."Quantity") AS "SumFuelsBurned",
		sum(f."CO2Eq") AS "SumCO2Eq", sum(f."BiomassCO2Eq") AS "SumBiomassCO2Eq"
	FROM "EmissionFuelFigures" f GROUP BY f."EmissionID") s ON s."EmissionID" = e."EmissionID";

-- Emission_Save: adds the source or saves it (an empty type leaves it without one).
CREATE FUNCTION Emission_Save("EmissionID" uuid, "ModelId" uuid, "SourceName" text, "EmissionType" uuid,
	"CO2eq" numeric, "BiomassCO2eq" numeric) RETURNS void LANGUAGE sql AS $$
	INSERT INTO "Emission" ("EmissionID", "ModelID", "SourceName", "EmissionType", "CO2eq", "BiomassCO2eq")
	VALUES ($1, $2, COALESCE($3, ''), NULLIF($4, '00000000-0000-0000-0000-000000000000'), COALESCE($5, 0), COALESCE($6, 0))
	ON CONFLICT ("EmissionID") DO UPDATE SET "SourceName" = EXCLUDED."SourceName",
		"EmissionType" = EXCLUDED."EmissionType", "CO2eq" = EXCLUDED."CO2eq", "BiomassCO2eq" = EXCLUDED."BiomassCO2eq"
$$;

-- Emission_S_List: a source without a type shows the empty choice.
CREATE FUNCTION Emission_S_List("ModelID" uuid) RETURNS TABLE ("EmissionID" uuid, "ModelID" uuid, "SourceName" varchar,
	"EmissionType" uuid, "SumFuelsBurned" numeric, "SumCO2Eq" numeric, "BiomassCO2eq" numeric) LANGUAGE sql STABLE AS $$
	SELECT e."EmissionID", e."ModelID", e."SourceName", COALESCE(e."EmissionType", '00000000-0000-0000-0000-000000000000'),
		e."SumFuelsBurned", e."SumCO2Eq", e."BiomassCO2eq"
	FROM "EmissionFigures" e WHERE e."ModelID" = $1 ORDER BY e."CreatedDate"
$$;

-- Emission_S: one source, its emission type as text.
CREATE FUNCTION Emission_S("EmissionID" uuid) RETURNS TABLE ("EmissionID" uuid, "ModelID" uuid, "SourceName" varchar,
	"EmissionType" varchar, "EmissionTypeID" uuid, "SumFuelsBurned" numeric, "SumCO2Eq" numeric, "BiomassCO2eq" numeric)
	LANGUAGE sql STABLE AS $$
	SELECT e."EmissionID", e."ModelID", e."SourceName", COALESCE(t."Description", ''), e."EmissionType",
		e."SumFuelsBurned", e."SumCO2Eq", e."BiomassCO2eq"
	FROM "EmissionFigures" e LEFT JOIN "Lookup" t ON t."LookupID" = e."EmissionType" WHERE e."EmissionID" = $1
$$;

CREATE FUNCTION Emission_D("EmissionID" uuid) RETURNS void LANGUAGE sql AS $$
	DELETE FROM "EmissionFuel" WHERE "EmissionID" = $1;
	DELETE FROM "Emission" WHERE "EmissionID" = $1;
$$;

CREATE FUNCTION EmissionFuel_S_List("EmissionID" uuid) RETURNS TABLE ("EmissionFuelID" uuid, "EmissionID" uuid,
	"FuelLookupID" uuid, "FuelName" varchar, "Quantity" numeric, "CO2Emission" numeric, "CH4Emission" numeric,
	"N2OEmission" numeric, "CO2Eq" numeric, "BiomassCO2eq" numeric, "BiomassFuel" boolean) LANGUAGE sql STABLE AS $$
	SELECT f."EmissionFuelID", f."EmissionID", f."FuelLookupID", f."FuelName", f."Quantity", f."CO2Emission",
		f."CH4Emission", f."N2OEmission", f."CO2Eq", f."BiomassCO2Eq", f."BiomassFuel"
	FROM "EmissionFuelFigures" f WHERE f."EmissionID" = $1 ORDER BY f."CreatedDate"
$$;

CREATE FUNCTION EmissionFuel_S("EmissionFuelID" uuid) RETURNS TABLE ("EmissionFuelID" uuid, "EmissionID" uuid,
	"FuelLookupID" uuid, "FuelName" varchar, "Quantity" numeric, "CO2Emission" numeric, "CH4Emission" numeric,
	"N2OEmission" numeric, "CO2Eq" numeric, "BiomassCO2Eq" numeric, "BiomassFuel" boolean,
	"PrecombustionEmissionFactors" numeric) LANGUAGE sql STABLE AS $$
	SELECT f."EmissionFuelID", f."EmissionID", f."FuelLookupID", f."FuelName", f."Quantity", f."CO2Emission",
		f."CH4Emission", f."N2OEmission", f."CO2Eq", f."BiomassCO2Eq", f."BiomassFuel", f."PrecombustionEmissionFactors"
	FROM "EmissionFuelFigures" f WHERE f."EmissionFuelID" = $1
$$;

-- EmissionFuel_Save: adds the fuel under the ID sent or saves it. The CO2 eq. figures sent are worked out
-- again from the quantity, the factors and the model's GWP values. Without an upstream factor a new fuel
-- takes the one already set for that fuel in the model, else the fuel's default; a saved fuel keeps its own.
CREATE FUNCTION EmissionFuel_Save("EmissionFuelID" uuid, "EmissionID" uuid, "FuelLookupID" uuid, "Quantity" numeric,
	"CO2Emission" numeric, "CH4Emission" numeric, "N2OEmission" numeric, "CO2Eq" numeric DEFAULT NULL,
	"BiomassCO2Eq" numeric DEFAULT NULL, "PrecombustionEmissionFactors" numeric DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
	INSERT INTO "EmissionFuel" ("EmissionFuelID", "ModelID", "EmissionID", "FuelLookupID", "Quantity", "CO2Emission",
		"CH4Emission", "N2OEmission", "PrecombustionEmissionFactors")
	SELECT $1, e."ModelID", $2, $3, $4, $5, $6, $7, COALESCE($10,
		(SELECT o."PrecombustionEmissionFactors" FROM "EmissionFuel" o WHERE o."ModelID" = e."ModelID" AND o."FuelLookupID" = $3
			ORDER BY o."CreatedDate" DESC LIMIT 1),
		(SELECT l."PreCombustionFactor" FROM "FuelLookup" l WHERE l."FuelLookupID" = $3), 0)
	FROM "Emission" e WHERE e."EmissionID" = $2
	ON CONFLICT ("EmissionFuelID") DO UPDATE SET "FuelLookupID" = EXCLUDED."FuelLookupID",
		"Quantity" = EXCLUDED."Quantity", "CO2Emission" = EXCLUDED."CO2Emission", "CH4Emission" = EXCLUDED."CH4Emission",
		"N2OEmission" = EXCLUDED."N2OEmission",
		"PrecombustionEmissionFactors" = CASE WHEN $10 IS NOT NULL OR EXCLUDED."FuelLookupID" <> "EmissionFuel"."FuelLookupID"
			THEN EXCLUDED."PrecombustionEmissionFactors" ELSE "EmissionFuel"."PrecombustionEmissionFactors" END
$$;

CREATE FUNCTION EmissionFuel_D("EmissionFuelID" uuid) RETURNS void LANGUAGE sql AS $$
	DELETE FROM "EmissionFuel" WHERE "EmissionFuelID" = $1
$$;

-- FuelLookup_S: the fuels with their default factors; CO2EqFactor (kg CO2 eq./GJ) with the GWP values of
-- the newest model (25 and 298 without one).
CREATE FUNCTION FuelLookup_S() RETURNS TABLE ("FuelLookupID" uuid, "FuelName" varchar, "CO2Factor" numeric,
	"CH4Factor" numeric, "N2OFactor" numeric, "CO2EqFactor" numeric, "BiomassFuel" boolean, "PreCombustionFactor" numeric)
	LANGUAGE sql STABLE AS $$
	SELECT l."FuelLookupID", l."FuelName", l."CO2Factor", l."CH4Factor", l."N2OFactor",
		round(CASE WHEN l."BiomassFuel" THEN 0 ELSE l."CO2Factor" END + l."CH4Factor" * g.ch4 + l."N2OFactor" * g.n2o, 4),
		l."BiomassFuel", l."PreCombustionFactor"
	FROM "FuelLookup" l,
		(SELECT COALESCE((SELECT m."GwpMethane" FROM "Model" m ORDER BY m."CreatedDate" DESC LIMIT 1), 25) AS ch4,
			COALESCE((SELECT m."GwpNitrous" FROM "Model" m ORDER BY m."CreatedDate" DESC LIMIT 1), 298) AS n2o) g
	ORDER BY l."SortOrder", l."FuelName"
$$;

-- Fuel: the data layer's second EmissionFuel_Save runs this with no parameters; it gives the fuel list.
CREATE FUNCTION Fuel() RETURNS TABLE ("FuelLookupID" uuid, "FuelName" varchar, "CO2Factor" numeric,
	"CH4Factor" numeric, "N2OFactor" numeric, "CO2EqFactor" numeric, "BiomassFuel" boolean, "PreCombustionFactor" numeric)
	LANGUAGE sql STABLE AS $$
	SELECT * FROM FuelLookup_S()
$$;

-- EmissionTotal_S: the combustion sources by emission type, then their total.
CREATE FUNCTION EmissionTotal_S("ModelID" uuid) RETURNS TABLE ("EmissionType" varchar, "SumFuelsBurned" numeric,
	"SumCO2Eq" numeric, "SumBiomassCO2Eq" numeric) LANGUAGE sql STABLE AS $$
	SELECT t."Description", COALESCE(sum(e."SumFuelsBurned"), 0), COALESCE(sum(e."SumCO2Eq"), 0), COALESCE(sum(e."BiomassCO2eq"), 0)
	FROM "Lookup" t LEFT JOIN "EmissionFigures" e ON e."EmissionType" = t."LookupID" AND e."ModelID" = $1
	WHERE t."TypeCode" = 'EMISSIONTYPE'
	GROUP BY t."Description", t."SortOrder"
	UNION ALL
	SELECT 'Total', COALESCE(sum(e."SumFuelsBurned"), 0), COALESCE(sum(e."SumCO2Eq"), 0), COALESCE(sum(e."BiomassCO2eq"), 0)
	FROM "EmissionFigures" e JOIN "Lookup" t ON t."LookupID" = e."EmissionType" AND t."TypeCode" = 'EMISSIONTYPE'
	WHERE e."ModelID" = $1
$$;

CREATE FUNCTION EmissionImport_S("ModelID" uuid) RETURNS TABLE ("EmissionImportID" uuid, "ModelID" uuid,
	"Description" varchar, "Quantity" numeric, "ImportExport" uuid, "Type" varchar) LANGUAGE sql STABLE AS $$
	SELECT i."EmissionImportID", i."ModelID", i."Description", i."Quantity", i."ImportExport", COALESCE(t."Description", '')
	FROM "EmissionImport" i LEFT JOIN "Lookup" t ON t."LookupID" = i."ImportExport"
	WHERE i."ModelID" = $1 ORDER BY i."CreatedDate"
$$;

CREATE FUNCTION EmissionImport_I("ModelID" uuid, "Description" text, "Quantity" numeric, "ImportExport" uuid)
	RETURNS void LANGUAGE sql AS $$
	INSERT INTO "EmissionImport" ("ModelID", "Description", "Quantity", "ImportExport")
	VALUES ($1, COALESCE($2, ''), COALESCE($3, 0), NULLIF($4, '00000000-0000-0000-0000-000000000000'))
$$;

CREATE FUNCTION EmissionImport_U("EmissionImportID" uuid, "Description" text, "Quantity" numeric, "ImportExport" uuid)
	RETURNS void LANGUAGE sql AS $$
	UPDATE "EmissionImport" SET "Description" = COALESCE($2, ''), "Quantity" = COALESCE($3, 0),
		"ImportExport" = NULLIF($4, '00000000-0000-0000-0000-000000000000')
	WHERE "EmissionImportID" = $1
$$;

CREATE FUNCTION EmissionImport_D("EmissionImportID" uuid) RETURNS void LANGUAGE sql AS $$
	DELETE FROM "EmissionImport" WHERE "EmissionImportID" = $1
$$;

-- EmissionImportTotal_S: imports and exports (tonnes CO2 eq./yr), then the net of imports less exports.
CREATE FUNCTION EmissionImportTotal_S("ModelID" uuid) RETURNS TABLE ("Type" varchar, "SumOfFuel" numeric)
	LANGUAGE sql STABLE AS $$
	SELECT x."Type", x."SumOfFuel" FROM (
		SELECT t."Description" AS "Type", COALESCE(sum(i."Quantity"), 0) AS "SumOfFuel", t."SortOrder" AS s
		FROM "Lookup" t LEFT JOIN "EmissionImport" i ON i."ImportExport" = t."LookupID" AND i."ModelID" = $1
		WHERE t."TypeCode" = 'IMPEXPFLAG' GROUP BY t."Description", t."SortOrder"
		UNION ALL
		SELECT 'Net (imports less exports)', COALESCE(sum(CASE t."Code" WHEN 'IMPORT' THEN i."Quantity" ELSE -i."Quantity" END), 0), 99
		FROM "EmissionImport" i JOIN "Lookup" t ON t."LookupID" = i."ImportExport" WHERE i."ModelID" = $1) x
	ORDER BY x.s
$$;

-- Methane from each product's manufacturing wastes sent to the mill landfill (tonnes CO2 eq./yr): waste =
-- product quantity x waste per tonne; its carbon x fraction landfilled x (1 - permanently sequestered)
-- decomposes, half of it as methane corrected by the landfill type (x 16/12 for CH4); what is not collected
-- and not oxidized is emitted, at the model's GWP for CH4.
CREATE VIEW "EmissionWasteFigures" AS
SELECT d."CarbonInProductDetailID", d."ModelID", d."Description", COALESCE(t."Description", '') AS "ProductType",
	COALESCE(d."GeneralQuantity", 0) * COALESCE(d."ManufacturedQuantity", 0) AS "WasteQuantity",
	COALESCE(d."FractionNotLandfilled", 0) AS "FractionLandfilled",
	round(COALESCE(d."GeneralQuantity", 0) * COALESCE(d."ManufacturedQuantity", 0) * COALESCE(d."ManufacturedBiomassCarbon", 0)
		* COALESCE(d."FractionNotLandfilled", 0) * (1 - COALESCE(d."PermanentlySequestered", g."CarbonPermanentlySequestered", 0))
		* 0.5 * COALESCE(lf."MethaneCorrectionFactor", 1) * 16 / 12
		* (1 - COALESCE(d."GeneratedMethane", 0)) * (1 - COALESCE(d."UncollectedMethane", 0)) * m."GwpMethane", 4) AS "Total"
FROM "CarbonInProductDetail" d
JOIN "Model" m ON m."ModelID" = d."ModelID"
LEFT JOIN "ProductGrade" g ON g."ProductGradeID" = d."ProductTypeID"
LEFT JOIN "ProductSubGroup" s ON s."ProductSubGroupID" = g."ProductSubGroupID"
LEFT JOIN "Product" t ON t."ProductID" = s."ProductID"
LEFT JOIN "LandFillType" lf ON lf."LandFillTypeID" = d."TypeOfMillLandfill";

-- EmissionWaste_S: per product, GeneralQuantity being its wastes in dry tonnes/yr.
CREATE FUNCTION EmissionWaste_S("ModelID" uuid) RETURNS TABLE ("CarbonInProductDetailID" uuid, "Description" varchar,
	"GeneralQuantity" numeric, "FractionLandfilled" numeric, "Total" numeric) LANGUAGE sql STABLE AS $$
	SELECT w."CarbonInProductDetailID", w."Description", round(w."WasteQuantity", 4), w."FractionLandfilled", w."Total"
	FROM "EmissionWasteFigures" w WHERE w."ModelID" = $1 ORDER BY w."Description"
$$;

-- EmissionWasteTotal_S: by product type, then the total.
CREATE FUNCTION EmissionWasteTotal_S("ModelID" uuid) RETURNS TABLE ("Description" varchar, "SumCO2" numeric)
	LANGUAGE sql STABLE AS $$
	SELECT x."Description", x."SumCO2" FROM (
		SELECT w."ProductType" AS "Description", sum(w."Total") AS "SumCO2", 0 AS s
		FROM "EmissionWasteFigures" w WHERE w."ModelID" = $1 GROUP BY w."ProductType"
		UNION ALL
		SELECT 'Total', COALESCE(sum(w."Total"), 0), 1 FROM "EmissionWasteFigures" w WHERE w."ModelID" = $1) x
	ORDER BY x.s, x."Description"
$$;
