-- Element 4, Wood production: the model's fiber-production sources (virgin wood, recovered fiber, non-wood
-- fiber), the wood production calculator's fossil fuel, fire and chemical inputs, and the chemical list.
-- Units: Quantity in m3/yr for virgin wood (in the emission factor's units for the other fibers); fuel
-- amounts in L/m3, fuel factors in kg CO2/L; wood density in dry t/m3; fire factors in kg gas per dry tonne
-- burned; chemical quantities in kg/yr with factors in kg CO2 eq./kg; emissions in tonnes CO2 eq./yr.

CREATE TABLE "FiberProduction" (
	"FiberProductionID" uuid PRIMARY KEY DEFAULT gen_random_uuid(),
	"ModelID" uuid NOT NULL REFERENCES "Model" ON DELETE CASCADE,
	"FiberTypeID" uuid NOT NULL,
	"Source" varchar(255) NOT NULL DEFAULT '',
	"Ownership" uuid,
	"Quantity" numeric(18,4) NOT NULL DEFAULT 0,
	"IntensityID" uuid,
	"UseCalculator" boolean NOT NULL DEFAULT false,
	-- emissions typed in, used when neither a management intensity nor the calculator is chosen
	"FossilFuelEmissions" numeric(18,6) NOT NULL DEFAULT 0,
	"FireEmissions" numeric(18,6) NOT NULL DEFAULT 0,
	"ChemicalEmissions" numeric(18,6) NOT NULL DEFAULT 0,
	"TotalEmissions" numeric(18,6) NOT NULL DEFAULT 0,
	"EmissionFactor" numeric(18,6) NOT NULL DEFAULT 0,
	"FuelDieselAmount" numeric(18,6) NOT NULL DEFAULT 0,
	"FuelGasAmount" numeric(18,6) NOT NULL DEFAULT 0,
	"FuelDieselFactor" numeric(18,6) NOT NULL DEFAULT 0,
	"FuelGasFactor" numeric(18,6) NOT NULL DEFAULT 0,
	"FireBurnTypeID" uuid,
	"FireWoodDensity" numeric(18,6) NOT NULL DEFAULT 0,
	"FireBiomassFactor" numeric(18,6) NOT NULL DEFAULT 0,
	"FireFractionBurned" numeric(18,6) NOT NULL DEFAULT 0,
	"FireEmissionFactorCH4" numeric(18,6) NOT NULL DEFAULT 0,
	"FireEmissionFactorN2O" numeric(18,6) NOT NULL DEFAULT 0
);

CREATE TABLE "ChemicalLookup" (
	"ChemicalLookupID" uuid PRIMARY KEY,
	"ChemicalTypeID" uuid NOT NULL,
	"ChemicalName" varchar(255) NOT NULL,
	"EmissionFactorUnits" varchar(100) NOT NULL,
	"EmissionFactor" numeric(18,6) NOT NULL,
	"SortOrder" int NOT NULL DEFAULT 0
);

CREATE TABLE "FiberProductionChemical" (
	"FiberProductionChemicalID" uuid PRIMARY KEY DEFAULT gen_random_uuid(),
	"ModelID" uuid NOT NULL REFERENCES "Model" ON DELETE CASCADE,
	"FiberProductionID" uuid NOT NULL REFERENCES "FiberProduction" ON DELETE CASCADE DEFERRABLE INITIALLY DEFERRED,
	"ChemicalLookupID" uuid,
	"Quantity" numeric(18,6) NOT NULL DEFAULT 0,
	"UpstreamEmissions" numeric(18,6) NOT NULL DEFAULT 0
);

-- Lookup rows carry IDs made from their type and code, so a model file refers to the same rows in every
-- database.
INSERT INTO "Lookup" ("LookupID", "TypeCode", "Code", "Description", "Information", "SortOrder")
SELECT md5(t || '.' || c)::uuid, t, c, d, i, s FROM (VALUES
	('FIBERTYPE', 'VIRGIN', 'Virgin wood fiber', NULL, 1),
	('FIBERTYPE', 'RECOVERED', 'Recovered fiber', NULL, 2),
	('FIBERTYPE', 'NONWOOD', 'Non-wood fiber', NULL, 3),
	-- ownership of the fiber's source: owned gives direct emissions, other indirect
	('OWNERSHIP', 'OWNED', 'Owned or controlled by the company', NULL, 0),
	('OWNERSHIP', 'OTHER', 'Other', NULL, 1),
	-- fixed per-cubic-meter emissions (kg CO2 eq./m3) of fuel 15, fire and chemicals 0, 5 or 10
	('INTENSITY', 'LOW', 'Low Management Intensity', 'Harvesting only', 1),
	('INTENSITY', 'MEDIUM', 'Medium Management Intensity', 'Harvesting with burning, or with fertilizers, herbicides or pesticides', 2),
	('INTENSITY', 'HIGH', 'High Management Intensity', 'Harvesting with burning and with fertilizers, herbicides or pesticides', 3),
	-- Information: the CH4 factor in its first four characters, the N2O factor in its last four (kg/dry t)
	('FIBERBURNTYPE', 'EXTRATROPICAL', 'Extra-tropical forest', '4.70 0.26', 1),
	('FIBERBURNTYPE', 'TROPICAL', 'Tropical forest', '6.80 0.20', 2),
	('FIBERBURNTYPE', 'SAVANNA', 'Savanna and grassland', '2.30 0.21', 3),
	('FIBERBURNTYPE', 'RESIDUE', 'Agricultural residues', '2.70 0.07', 4),
	('CHEMICALTYPE', 'FOREST', 'Forest management chemicals', NULL, 1),
	('CHEMICALTYPE', 'MANUFACTURING', 'Manufacturing chemicals', NULL, 2)
) v (t, c, d, i, s);

INSERT INTO "ChemicalLookup" ("ChemicalLookupID", "ChemicalTypeID", "ChemicalName", "EmissionFactorUnits", "EmissionFactor", "SortOrder")
SELECT md5('CHEMICAL.' || t || '.' || n)::uuid, md5('CHEMICALTYPE.' || t)::uuid, n, u, f, s FROM (VALUES
	('FOREST', 'Nitrogen fertilizer (as N)', 'kg CO2 eq./kg', 4.0, 1),
	('FOREST', 'Phosphate fertilizer (as P2O5)', 'kg CO2 eq./kg', 1.0, 2),
	('FOREST', 'Potash fertilizer (as K2O)', 'kg CO2 eq./kg', 0.7, 3),
	('FOREST', 'Herbicide (active ingredient)', 'kg CO2 eq./kg', 23.0, 4),
	('FOREST', 'Insecticide (active ingredient)', 'kg CO2 eq./kg', 18.0, 5),
	('FOREST', 'Lime', 'kg CO2 eq./kg', 0.6, 6),
	('MANUFACTURING', 'Sodium hydroxide (caustic soda)', 'kg CO2 eq./kg', 1.1, 1),
	('MANUFACTURING', 'Sodium chlorate', 'kg CO2 eq./kg', 1.5, 2),
	('MANUFACTURING', 'Hydrogen peroxide', 'kg CO2 eq./kg', 1.2, 3),
	('MANUFACTURING', 'Calcium carbonate', 'kg CO2 eq./kg', 0.1, 4),
	('MANUFACTURING', 'Starch', 'kg CO2 eq./kg', 0.6, 5),
	('MANUFACTURING', 'Adhesive resin', 'kg CO2 eq./kg', 1.8, 6),
	('MANUFACTURING', 'Other', 'kg CO2 eq./kg', 0, 99)
) v (t, n, u, f, s);

-- Every figure of a source, worked out from its inputs and the model's GWP values: the calculator's fuel
-- (kg CO2/m3, tonnes/yr) and fire steps (tonnes of wood and biomass, kg gas, kg and tonnes CO2 eq.), and the
-- emissions used: a management intensity's fixed figures, else the calculator's, else those typed in. The
-- total adds the source's quantity times its emission factor (recovered and non-wood fiber).
CREATE VIEW "FiberProductionFigures" AS
WITH f AS (
	SELECT p.*, m."GwpMethane", m."GwpNitrous", ft."Code" AS "FiberType", i."Code" AS "IntensityCode",
		COALESCE(i."Description", '') AS "FuelIntensity", o."SortOrder" AS "OwnershipOrder",
		p."FuelDieselAmount" * p."FuelDieselFactor" + p."FuelGasAmount" * p."FuelGasFactor" AS "FuelEmissionsPerUnit",
		p."Quantity" * p."FireWoodDensity" AS "FireTonnesHarvested",
		(SELECT COALESCE(sum(c."Quantity" * c."UpstreamEmissions"), 0) / 1000 FROM "FiberProductionChemical" c
			WHERE c."FiberProductionID" = p."FiberProductionID") AS "ChemicalCalculated"
	FROM "FiberProduction" p
	JOIN "Model" m ON m."ModelID" = p."ModelID"
	LEFT JOIN "Lookup" ft ON ft."LookupID" = p."FiberTypeID"
	LEFT JOIN "Lookup" i ON i."LookupID" = p."IntensityID"
	LEFT JOIN "Lookup" o ON o."LookupID" = p."Ownership"
), b AS (
	SELECT f.*, f."FuelEmissionsPerUnit" * f."Quantity" / 1000 AS "FuelEmissionCO2eq",
		CASE WHEN f."FireBiomassFactor" > 0
			THEN f."FireTonnesHarvested" / f."FireBiomassFactor" - f."FireTonnesHarvested" ELSE 0 END AS "FireTonnesBiomass"
	FROM f
), g AS (
	SELECT b.*, b."FireTonnesBiomass" * b."FireFractionBurned" AS "FireTonnesBurned" FROM b
), e AS (
	SELECT g.*, g."FireEmissionFactorCH4" * g."FireTonnesBurned" AS "FireEmissionGHGCH4",
		g."FireEmissionFactorN2O" * g."FireTonnesBurned" AS "FireEmissionGHGN2O",
		g."FireEmissionFactorCH4" * g."FireTonnesBurned" * g."GwpMethane" AS "FireEmissionEqCH4",
		g."FireEmissionFactorN2O" * g."FireTonnesBurned" * g."GwpNitrous" AS "FireEmissionEqN2O",
		g."FireEmissionFactorCH4" * g."FireTonnesBurned" * g."GwpMethane" / 1000 AS "FireEmissionCH4",
		g."FireEmissionFactorN2O" * g."FireTonnesBurned" * g."GwpNitrous" / 1000 AS "FireEmissionN2O"
	FROM g
), r AS (
	SELECT e.*, e."FireEmissionCH4" + e."FireEmissionN2O" AS "FireTotalEmissions",
		CASE WHEN e."IntensityCode" IS NOT NULL THEN 15 * e."Quantity" / 1000
			WHEN e."UseCalculator" THEN e."FuelEmissionCO2eq" ELSE e."FossilFuelEmissions" END AS "FossilFuelUsed",
		CASE e."IntensityCode" WHEN 'LOW' THEN 0 WHEN 'MEDIUM' THEN 5 WHEN 'HIGH' THEN 10 END AS "IntensityPerUnit"
	FROM e
), u AS (
	SELECT r.*,
		CASE WHEN r."IntensityCode" IS NOT NULL THEN r."IntensityPerUnit" * r."Quantity" / 1000
			WHEN r."UseCalculator" THEN r."FireTotalEmissions" ELSE r."FireEmissions" END AS "FireUsed",
		CASE WHEN r."IntensityCode" IS NOT NULL THEN r."IntensityPerUnit" * r."Quantity" / 1000
			WHEN r."UseCalculator" THEN r."ChemicalCalculated" ELSE r."ChemicalEmissions" END AS "ChemicalUsed"
	FROM r
)
SELECT u.*, u."FossilFuelUsed" + u."FireUsed" + u."ChemicalUsed" + u."Quantity" * u."EmissionFactor" AS "TotalUsed"
FROM u;

-- One source's columns as the Wood tab and the calculator read them.
CREATE FUNCTION FiberProductionRows("FiberProductionID" uuid, "ModelID" uuid, "FiberType" text)
	RETURNS TABLE ("FiberProductionID" uuid, "ModelID" uuid, "FiberTypeID" uuid, "FiberType" varchar, "Source" varchar,
	"Ownership" uuid, "Quantity" numeric, "IntensityID" uuid, "FuelIntensity" varchar, "UseCalculator" boolean,
	"FossilFuelEmissions" numeric, "FireEmissions" numeric, "ChemicalEmissions" numeric, "EmissionFactor" numeric,
	"TotalEmissions" numeric, "FuelDieselAmount" numeric, "FuelGasAmount" numeric, "FuelDieselFactor" numeric,
	"FuelGasFactor" numeric, "FuelEmissionsPerUnit" numeric, "FuelEmissionCO2eq" numeric, "FireBurnTypeID" uuid,
	"FireWoodDensity" numeric, "FireTonnesHarvested" numeric, "FireBiomassFactor" numeric, "FireTonnesBiomass" numeric,
	"FireFractionBurned" numeric, "FireTonnesBurned" numeric, "FireEmissionFactorCH4" numeric,
	"FireEmissionFactorN2O" numeric, "FireEmissionGHGCH4" numeric, "FireEmissionGHGN2O" numeric,
	"FireEmissionEqCH4" numeric, "FireEmissionEqN2O" numeric, "FireEmissionCH4" numeric, "FireEmissionN2O" numeric,
	"FireTotalEmissions" numeric) LANGUAGE sql STABLE AS $$
	SELECT x."FiberProductionID", x."ModelID", x."FiberTypeID", x."FiberType", x."Source", x."Ownership", round(x."Quantity", 6),
		COALESCE(x."IntensityID", '00000000-0000-0000-0000-000000000000'), x."FuelIntensity", x."UseCalculator",
		round(x."FossilFuelUsed", 6), round(x."FireUsed", 6), round(x."ChemicalUsed", 6), round(x."EmissionFactor", 6), round(x."TotalUsed", 6),
		round(x."FuelDieselAmount", 6), round(x."FuelGasAmount", 6), round(x."FuelDieselFactor", 6), round(x."FuelGasFactor", 6), round(x."FuelEmissionsPerUnit", 6),
		round(x."FuelEmissionCO2eq", 6), COALESCE(x."FireBurnTypeID", '00000000-0000-0000-0000-000000000000'),
		round(x."FireWoodDensity", 6), round(x."FireTonnesHarvested", 6), round(x."FireBiomassFactor", 6), round(x."FireTonnesBiomass", 6),
		round(x."FireFractionBurned", 6), round(x."FireTonnesBurned", 6), round(x."FireEmissionFactorCH4", 6), round(x."FireEmissionFactorN2O", 6),
		round(x."FireEmissionGHGCH4", 6), round(x."FireEmissionGHGN2O", 6), round(x."FireEmissionEqCH4", 6), round(x."FireEmissionEqN2O", 6),
		round(x."FireEmissionCH4", 6), round(x."FireEmissionN2O", 6), round(x."FireTotalEmissions", 6)
	FROM "FiberProductionFigures" x
	WHERE ($1 IS NOT NULL AND x."FiberProductionID" = $1)
		OR ($1 IS NULL AND ($2 IS NULL OR x."ModelID" = $2) AND x."FiberType" = $3)
	ORDER BY x."Source", x."FiberProductionID"
$$;

-- Direct (owned, SortOrder 0), indirect (SortOrder 1) and total (SortOrder 2) of one fiber type.
CREATE FUNCTION FiberProductionTotals("ModelID" uuid, "FiberType" text, "ByOwnership" boolean)
	RETURNS TABLE ("Description" text, "SortOrder" int, "Quantity" numeric, "FossilFuelEmissions" numeric,
	"FireEmissions" numeric, "ChemicalEmissions" numeric, "TotalEmissions" numeric) LANGUAGE sql STABLE AS $$
	SELECT k.d, k.s, round(COALESCE(sum(x."Quantity"), 0), 6), round(COALESCE(sum(x."FossilFuelUsed"), 0), 6),
		round(COALESCE(sum(x."FireUsed"), 0), 6), round(COALESCE(sum(x."ChemicalUsed"), 0), 6), round(COALESCE(sum(x."TotalUsed"), 0), 6)
	FROM (VALUES ('Direct', 0), ('Indirect', 1), ('Total', 2)) k (d, s)
	LEFT JOIN "FiberProductionFigures" x ON ($1 IS NULL OR x."ModelID" = $1) AND x."FiberType" = $2
		AND (k.s = 2 OR k.s = CASE WHEN x."OwnershipOrder" = 0 THEN 0 ELSE 1 END)
	WHERE $3 OR k.s = 2
	GROUP BY k.d, k.s ORDER BY k.s
$$;

-- FiberProduction_S: virgin wood, recovered fiber, non-wood fiber, then their totals. With a source's ID
-- the first table holds that source whatever its fiber type. Recovered fiber counts as indirect: its
-- totals are one row.
CREATE FUNCTION FiberProduction_S("FiberProductionID" uuid DEFAULT NULL, "ModelID" uuid DEFAULT NULL)
	RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
DECLARE
	c1 refcursor := 'virginwood'; c2 refcursor := 'recoveredfiber'; c3 refcursor := 'nonwoodfiber';
	c4 refcursor := 'virginwoodtotals'; c5 refcursor := 'recoveredfibertotals'; c6 refcursor := 'nonwoodfibertotals';
BEGIN
	OPEN c1 FOR SELECT * FROM FiberProductionRows($1, $2, 'VIRGIN');
	RETURN NEXT c1;
	OPEN c2 FOR SELECT * FROM FiberProductionRows(NULL, $2, 'RECOVERED') WHERE $1 IS NULL;
	RETURN NEXT c2;
	OPEN c3 FOR SELECT * FROM FiberProductionRows(NULL, $2, 'NONWOOD') WHERE $1 IS NULL;
	RETURN NEXT c3;
	OPEN c4 FOR SELECT * FROM FiberProductionTotals($2, 'VIRGIN', true);
	RETURN NEXT c4;
	OPEN c5 FOR SELECT * FROM FiberProductionTotals($2, 'RECOVERED', false);
	RETURN NEXT c5;
	OPEN c6 FOR SELECT * FROM FiberProductionTotals($2, 'NONWOOD', true);
	RETURN NEXT c6;
END $$;

CREATE FUNCTION FiberProduction_I("FiberTypeID" uuid, "Source" text, "Ownership" uuid, "FossilFuelEmissions" numeric,
	"FireEmissions" numeric, "ChemicalEmissions" numeric, "EmissionFactor" numeric, "TotalEmissions" numeric,
	"ModelID" uuid) RETURNS void LANGUAGE sql AS $$
	INSERT INTO "FiberProduction" ("FiberTypeID", "Source", "Ownership", "FossilFuelEmissions", "FireEmissions",
		"ChemicalEmissions", "EmissionFactor", "TotalEmissions", "ModelID")
	VALUES ($1, COALESCE($2, ''), $3, $4, $5, $6, $7, $8, $9)
$$;

-- FiberProduction_U: a parameter left off, or a figure of -1, keeps the stored value; an empty IntensityID
-- clears the management intensity.
CREATE FUNCTION FiberProduction_U("FiberProductionID" uuid, "Source" text DEFAULT NULL, "Ownership" uuid DEFAULT NULL,
	"Quantity" numeric DEFAULT NULL, "FossilFuelEmissions" numeric DEFAULT NULL, "FireEmissions" numeric DEFAULT NULL,
	"ChemicalEmissions" numeric DEFAULT NULL, "EmissionFactor" numeric DEFAULT NULL, "TotalEmissions" numeric DEFAULT NULL,
	"UseCalculator" boolean DEFAULT NULL, "IntensityID" uuid DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
	UPDATE "FiberProduction" SET
		"Source" = COALESCE($2, "Source"),
		"Ownership" = COALESCE($3, "Ownership"),
		"Quantity" = COALESCE(NULLIF($4, -1), "Quantity"),
		"FossilFuelEmissions" = COALESCE(NULLIF($5, -1), "FossilFuelEmissions"),
		"FireEmissions" = COALESCE(NULLIF($6, -1), "FireEmissions"),
		"ChemicalEmissions" = COALESCE(NULLIF($7, -1), "ChemicalEmissions"),
		"EmissionFactor" = COALESCE(NULLIF($8, -1), "EmissionFactor"),
		"TotalEmissions" = COALESCE(NULLIF($9, -1), "TotalEmissions"),
		"UseCalculator" = COALESCE($10, "UseCalculator"),
		"IntensityID" = CASE WHEN $11 IS NULL THEN "IntensityID"
			WHEN $11 = '00000000-0000-0000-0000-000000000000' THEN NULL ELSE $11 END
	WHERE "FiberProductionID" = $1
$$;

CREATE FUNCTION FiberProduction_D("FiberProductionID" uuid) RETURNS void LANGUAGE sql AS $$
	DELETE FROM "FiberProductionChemical" WHERE "FiberProductionID" = $1;
	DELETE FROM "FiberProduction" WHERE "FiberProductionID" = $1;
$$;

CREATE FUNCTION FiberProductionFuel_U("FiberProductionID" uuid, "FuelDieselAmount" numeric DEFAULT NULL,
	"FuelGasAmount" numeric DEFAULT NULL, "FuelDieselFactor" numeric DEFAULT NULL, "FuelGasFactor" numeric DEFAULT NULL)
	RETURNS void LANGUAGE sql AS $$
	UPDATE "FiberProduction" SET
		"FuelDieselAmount" = COALESCE($2, "FuelDieselAmount"),
		"FuelGasAmount" = COALESCE($3, "FuelGasAmount"),
		"FuelDieselFactor" = COALESCE($4, "FuelDieselFactor"),
		"FuelGasFactor" = COALESCE($5, "FuelGasFactor")
	WHERE "FiberProductionID" = $1
$$;

CREATE FUNCTION FiberProductionFire_U("FiberProductionID" uuid, "FireBurnTypeID" uuid DEFAULT NULL,
	"FireWoodDensity" numeric DEFAULT NULL, "FireBiomassFactor" numeric DEFAULT NULL,
	"FireFractionBurned" numeric DEFAULT NULL, "FireEmissionFactorCH4" numeric DEFAULT NULL,
	"FireEmissionFactorN2O" numeric DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
	UPDATE "FiberProduction" SET
		"FireBurnTypeID" = COALESCE($2, "FireBurnTypeID"),
		"FireWoodDensity" = COALESCE($3, "FireWoodDensity"),
		"FireBiomassFactor" = COALESCE($4, "FireBiomassFactor"),
		"FireFractionBurned" = COALESCE($5, "FireFractionBurned"),
		"FireEmissionFactorCH4" = COALESCE($6, "FireEmissionFactorCH4"),
		"FireEmissionFactorN2O" = COALESCE($7, "FireEmissionFactorN2O")
	WHERE "FiberProductionID" = $1
$$;

-- Each ID filter is left off when not given. EmissionsCO2Eq in tonnes CO2 eq./yr.
CREATE FUNCTION FiberProductionChemical_S("FiberProductionChemicalID" uuid DEFAULT NULL, "FiberProductionID" uuid DEFAULT NULL)
	RETURNS TABLE ("FiberProductionChemicalID" uuid, "FiberProductionID" uuid, "ModelID" uuid, "ChemicalLookupID" uuid,
	"ChemicalName" varchar, "Units" varchar, "Quantity" numeric, "UpstreamEmissions" numeric,
	"DefaultEmissionFactor" numeric, "EmissionsCO2Eq" numeric) LANGUAGE sql STABLE AS $$
	SELECT c."FiberProductionChemicalID", c."FiberProductionID", c."ModelID", c."ChemicalLookupID",
		COALESCE(l."ChemicalName", ''), COALESCE(l."EmissionFactorUnits", ''), c."Quantity", c."UpstreamEmissions",
		COALESCE(l."EmissionFactor", 0), round(c."Quantity" * c."UpstreamEmissions" / 1000, 6)
	FROM "FiberProductionChemical" c LEFT JOIN "ChemicalLookup" l ON l."ChemicalLookupID" = c."ChemicalLookupID"
	WHERE ($1 IS NULL OR c."FiberProductionChemicalID" = $1) AND ($2 IS NULL OR c."FiberProductionID" = $2)
	ORDER BY l."SortOrder", c."FiberProductionChemicalID"
$$;

-- FiberProductionChemical_Save: without an ID a new row is added to the source. No chemical leaves the row
-- blank; an upstream factor of -1 or none takes the chemical's own factor.
CREATE FUNCTION FiberProductionChemical_Save("FiberProductionChemicalID" uuid DEFAULT NULL, "FiberProductionID" uuid DEFAULT NULL,
	"ChemicalLookupID" uuid DEFAULT NULL, "Quantity" numeric DEFAULT NULL, "UpstreamEmissions" numeric DEFAULT NULL)
	RETURNS void LANGUAGE sql AS $$
	INSERT INTO "FiberProductionChemical" ("ModelID", "FiberProductionID", "ChemicalLookupID", "Quantity", "UpstreamEmissions")
	SELECT p."ModelID", p."FiberProductionID", $3, COALESCE($4, 0),
		COALESCE(NULLIF($5, -1), (SELECT l."EmissionFactor" FROM "ChemicalLookup" l WHERE l."ChemicalLookupID" = $3), 0)
	FROM "FiberProduction" p WHERE $1 IS NULL AND p."FiberProductionID" = $2;
	UPDATE "FiberProductionChemical" c SET "ChemicalLookupID" = $3, "Quantity" = COALESCE($4, c."Quantity"),
		"UpstreamEmissions" = COALESCE(NULLIF($5, -1), (SELECT l."EmissionFactor" FROM "ChemicalLookup" l WHERE l."ChemicalLookupID" = $3), 0)
	WHERE c."FiberProductionChemicalID" = $1;
$$;

CREATE FUNCTION FiberProductionChemical_D("FiberProductionChemicalID" uuid) RETURNS void LANGUAGE sql AS $$
	DELETE FROM "FiberProductionChemical" WHERE "FiberProductionChemicalID" = $1
$$;

CREATE FUNCTION ChemicalLookup_S("ChemicalLookupID" uuid DEFAULT NULL, "ChemicalTypeID" uuid DEFAULT NULL)
	RETURNS TABLE ("ChemicalLookupID" uuid, "ChemicalTypeID" uuid, "ChemicalName" varchar, "EmissionFactorUnits" varchar,
	"EmissionFactor" numeric) LANGUAGE sql STABLE AS $$
	SELECT l."ChemicalLookupID", l."ChemicalTypeID", l."ChemicalName", l."EmissionFactorUnits", l."EmissionFactor"
	FROM "ChemicalLookup" l
	WHERE ($1 IS NULL OR l."ChemicalLookupID" = $1) AND ($2 IS NULL OR l."ChemicalTypeID" = $2)
	ORDER BY l."SortOrder", l."ChemicalName"
$$;

-- FiberProductionReporting_S: one table per virgin wood source, one row per chemical (one row when it has
-- none), for the report's wood production pages. FireBurnTypeID is null when no burn type is chosen.
CREATE FUNCTION FiberProductionReporting_S("ModelID" uuid DEFAULT NULL) RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
DECLARE
	id uuid;
	c refcursor;
	n int := 0;
BEGIN
	FOR id IN SELECT x."FiberProductionID" FROM "FiberProductionFigures" x
		WHERE ($1 IS NULL OR x."ModelID" = $1) AND x."FiberType" = 'VIRGIN'
		ORDER BY x."Source", x."FiberProductionID" LOOP
		n := n + 1;
		c := 'woodproduction_' || n;
		OPEN c FOR SELECT r."FiberProductionID", r."ModelID", r."FiberTypeID", r."FiberType", r."Source", r."Ownership",
			r."Quantity", r."IntensityID", r."FuelIntensity", r."UseCalculator", r."FossilFuelEmissions", r."FireEmissions",
			r."EmissionFactor", r."TotalEmissions", r."FuelDieselAmount", r."FuelGasAmount", r."FuelDieselFactor",
			r."FuelGasFactor", r."FuelEmissionsPerUnit", r."FuelEmissionCO2eq", r."FireWoodDensity", r."FireTonnesHarvested",
			r."FireBiomassFactor", r."FireTonnesBiomass", r."FireFractionBurned", r."FireTonnesBurned",
			r."FireEmissionFactorCH4", r."FireEmissionFactorN2O", r."FireEmissionGHGCH4", r."FireEmissionGHGN2O",
			r."FireEmissionEqCH4", r."FireEmissionEqN2O", r."FireEmissionCH4", r."FireEmissionN2O", r."FireTotalEmissions",
			NULLIF(r."FireBurnTypeID", '00000000-0000-0000-0000-000000000000') AS "FireBurnTypeID",
			COALESCE(b."Description", '') AS "FireBurnType", COALESCE(ch."ChemicalName", '') AS "ChemicalName",
			COALESCE(ch."DefaultEmissionFactor", 0) AS "ChemicalEmissionFactor",
			COALESCE(ch."UpstreamEmissions", 0) AS "ChemicalUpstreamEmissions",
			COALESCE(ch."Quantity", 0) AS "ChemicalQuantity", COALESCE(ch."EmissionsCO2Eq", 0) AS "ChemicalEmissions"
		FROM FiberProductionRows(id, NULL, NULL) r
		LEFT JOIN "Lookup" b ON b."LookupID" = r."FireBurnTypeID"
		LEFT JOIN FiberProductionChemical_S(NULL, id) ch ON true;
		RETURN NEXT c;
	END LOOP;
END $$;
