-- Land-based carbon: the land-use choice lists, the land-use values they select (with ranges), the model's
-- land-use areas with their carbon pools, the basis noted for a pool value, and the summary.
-- Seed keys are md5 hashes of 'TYPECODE/CODE', so they are the same in every database and model files carry over.
--
-- Pools (tonnes C/ha) as the entry screen shows them:
--   forest:     above-ground biomass carbon = above-ground biomass x carbon fraction;
--               total biomass carbon = above-ground biomass carbon x (1 + root-to-shoot ratio);
--               non-soil carbon = total biomass carbon + litter;
--   grassland, cropland: non-soil carbon = biomass carbon;
--   mineral soil: total soil carbon = soil reference carbon x land-use disturbance factor;
--                 total land-use carbon = non-soil carbon + total soil carbon;
--   organic soil: total land-use carbon = non-soil carbon - emission factor x project life;
--   settlement: the carbon stock entered.
-- Summary per area: net change in storage = total land-use carbon / project life (tonnes C/ha/yr),
-- x 44/12 for tonnes CO2/ha/yr, x area for tonnes CO2/yr; the Total row sums the last.

CREATE FUNCTION LandUseKey(text) RETURNS uuid LANGUAGE sql IMMUTABLE AS $$ SELECT md5($1)::uuid $$;

INSERT INTO "Lookup" ("LookupID", "TypeCode", "Code", "Description", "Information", "SortOrder")
SELECT LandUseKey(t || '/' || c), t, c, d, i, o FROM (VALUES
	('VALUETYPE', 'ABOVEGROUNDBIOMASS', 'Above-ground biomass (tonnes d.m./ha)', 'Above-ground biomass of the stand in tonnes of dry matter per hectare.', 1),
	('VALUETYPE', 'RATIOBELOWGROUNDBIOMASS', 'Root-to-shoot ratio', 'Ratio of below-ground to above-ground biomass.', 2),
	('VALUETYPE', 'LITTERCARBONSTOCKS', 'Litter carbon stocks (tonnes C/ha)', 'Carbon in the litter of mature forests.', 3),
	('VALUETYPE', 'SOILORGANICCSTOCKS', 'Soil organic carbon reference stocks (tonnes C/ha)', 'Soil organic carbon of mineral soils under native vegetation, 0-30 cm.', 4),
	('VALUETYPE', 'LANDUSEDISTURBANCEFACTOR', 'Land-use disturbance factor', 'Stock change factor for land use, management and input.', 5),
	('VALUETYPE', 'EMISSIONFACTORS', 'Emission factor, organic soils (tonnes C/ha/yr)', 'Annual carbon loss from drained organic soils.', 6),
	('VALUETYPE', 'CARBONFRACTION', 'Carbon fraction of dry matter', 'Tonnes of carbon per tonne of dry matter.', 7),
	('VALUETYPE', 'GRASSBIOMASS', 'Grassland biomass carbon (tonnes C/ha)', 'Above- and below-ground biomass carbon of grassland.', 8),
	('VALUETYPE', 'CROPBIOMASS', 'Cropland biomass carbon (tonnes C/ha)', 'Biomass carbon stock of cropland.', 9),
	('VALUETYPE', 'SETTLEMENTCARBON', 'Settlement carbon stock (tonnes C/ha)', 'Carbon stock of settlement land.', 10),
	('LANDUSETYPE', 'FORESTNATURAL', 'Forest - Natural', 'Natural forest, regenerated without planting.', 1),
	('LANDUSETYPE', 'FORESTPLANTATION', 'Forest - Plantation', 'Forest established by planting or seeding.', 2),
	('LANDUSETYPE', 'GRASSLAND', 'Grass Land', 'Rangeland and pasture land not counted as cropland.', 3),
	('LANDUSETYPE', 'CROPLAND', 'Crop Land', 'Arable and tillage land, and agroforestry.', 4),
	('LANDUSETYPE', 'SETTLEMENT', 'Settlement', 'Developed land, transport infrastructure and human settlements.', 5),
	('DOMAIN', 'TROPICAL', 'Tropical', 'Climate domain: tropical.', 1),
	('DOMAIN', 'TEMPERATE', 'Temperate', 'Climate domain: temperate.', 2),
	('DOMAIN', 'BOREAL', 'Boreal', 'Climate domain: boreal.', 3),
	('LANDTYPE', 'TROPMOIST', 'Tropical moist deciduous forest', 'Ecological zone of the forest.', 1),
	('LANDTYPE', 'TEMPCONT', 'Temperate continental forest', 'Ecological zone of the forest.', 2),
	('LANDTYPE', 'BOREALCONIF', 'Boreal coniferous forest', 'Ecological zone of the forest.', 3),
	('LANDTYPE', 'NATIVE', 'Native grassland', 'Grassland under native vegetation.', 4),
	('LANDTYPE', 'IMPROVED', 'Improved pasture', 'Sown and fertilized pasture.', 5),
	('LANDTYPE', 'ANNUAL', 'Annual cropland', 'Land under annual crops.', 6),
	('LANDTYPE', 'PERENNIAL', 'Perennial cropland', 'Orchards, vineyards and agroforestry.', 7),
	('LANDSUBTYPE', 'FULLTILL', 'Full tillage', 'Substantial soil disturbance with full inversion.', 1),
	('LANDSUBTYPE', 'REDUCEDTILL', 'Reduced tillage', 'Primary and/or secondary tillage with reduced soil disturbance.', 2),
	('LANDSUBTYPE', 'NOTILL', 'No tillage', 'Direct seeding without primary tillage.', 3),
	('CONTINENT', 'AMERICAS', 'North and South America', NULL, 1),
	('CONTINENT', 'EUROPE', 'Europe', NULL, 2),
	('CONTINENT', 'AFRICA', 'Africa', NULL, 3),
	('CONTINENT', 'ASIA', 'Asia', NULL, 4),
	('PLANTTYPE', 'BROADLEAF', 'Broadleaf', 'Broadleaf (hardwood) trees.', 1),
	('PLANTTYPE', 'CONIFER', 'Coniferous', 'Coniferous (softwood) trees.', 2),
	('PLANTTYPE', 'ANNUALCROP', 'Annual crops', 'Grain, oil seed and other annual crops.', 3),
	('PLANTTYPE', 'WOODY', 'Perennial woody crops', 'Fruit and nut trees, agroforestry.', 4),
	('MOISTURETYPE', 'DRY', 'Dry', 'Mean annual precipitation below potential evapotranspiration.', 1),
	('MOISTURETYPE', 'MOIST', 'Moist', 'Mean annual precipitation above potential evapotranspiration.', 2),
	('SOILTYPE', 'HAC', 'High activity clay soils', 'Lightly to moderately weathered mineral soils.', 1),
	('SOILTYPE', 'LAC', 'Low activity clay soils', 'Highly weathered mineral soils.', 2),
	('SOILTYPE', 'SANDY', 'Sandy soils', 'Mineral soils with more than 70% sand and less than 8% clay.', 3),
	('SOILTYPE', 'ORGANIC', 'Organic soils', 'Peat and muck soils; drained organic soils lose carbon every year.', 4),
	('PLANTAGE', 'UNDER20', '20 years or less', 'Age of the stand.', 1),
	('PLANTAGE', 'OVER20', 'More than 20 years', 'Age of the stand.', 2),
	('ABOVEGROUNDBIOMASS', 'LT75', 'Above-ground biomass < 75 tonnes/ha', 'Biomass class that sets the root-to-shoot ratio.', 1),
	('ABOVEGROUNDBIOMASS', '75TO150', 'Above-ground biomass 75-150 tonnes/ha', 'Biomass class that sets the root-to-shoot ratio.', 2),
	('ABOVEGROUNDBIOMASS', 'GT150', 'Above-ground biomass > 150 tonnes/ha', 'Biomass class that sets the root-to-shoot ratio.', 3),
	('DEGRADATIONTYPE', 'NOMINAL', 'Nominally managed', 'Non-degraded, sustainably managed grassland.', 1),
	('DEGRADATIONTYPE', 'MODERATE', 'Moderately degraded', 'Overgrazed or moderately degraded grassland.', 2),
	('DEGRADATIONTYPE', 'SEVERE', 'Severely degraded', 'Major long-term loss of productivity and vegetation cover.', 3),
	('DEGRADATIONTYPE', 'IMPROVEDMGMT', 'Improved', 'Sustainably managed with improvements such as fertilization.', 4),
	('LITTERPLANT', 'BROADLEAFDECID', 'Broadleaf deciduous', 'Tree type of the litter.', 1),
	('LITTERPLANT', 'NEEDLEEVERGREEN', 'Needleleaf evergreen', 'Tree type of the litter.', 2),
	('LITTERMOISTURE', 'DRY', 'Dry', 'Moisture regime of the litter.', 1),
	('LITTERMOISTURE', 'MOIST', 'Moist', 'Moisture regime of the litter.', 2),
	('CROPBIOMASSMOISTURE', 'DRY', 'Dry', 'Moisture regime of the crop biomass.', 1),
	('CROPBIOMASSMOISTURE', 'MOIST', 'Moist', 'Moisture regime of the crop biomass.', 2),
	('LANDUSEHELP', 'PROJECTLIFE', 'Project life', 'Number of years over which the area''s carbon is stored; the net change in storage per year is the carbon stock divided by it.', 1)
) AS v (t, c, d, i, o);

-- Land-use values: one value for a combination of choices; a choice left empty applies to all.
-- MinValue/MaxValue give the range of a seeded value; a value without them counts as its own range.
CREATE TABLE "LandUseValue" (
	"LandUseValueID" uuid PRIMARY KEY DEFAULT gen_random_uuid(),
	"ValueTypeID" uuid NOT NULL REFERENCES "Lookup",
	"LandUseTypeID" uuid REFERENCES "Lookup",
	"DomainID" uuid REFERENCES "Lookup",
	"LandTypeID" uuid REFERENCES "Lookup",
	"LandSubTypeID" uuid REFERENCES "Lookup",
	"ContinentID" uuid REFERENCES "Lookup",
	"PlantTypeID" uuid REFERENCES "Lookup",
	"PlantAgeID" uuid REFERENCES "Lookup",
	"SoilTypeID" uuid REFERENCES "Lookup",
	"MoistureTypeID" uuid REFERENCES "Lookup",
	"AboveGroundBiomassID" uuid REFERENCES "Lookup",
	"DegradationID" uuid REFERENCES "Lookup",
	"Value" numeric NOT NULL,
	"MinValue" numeric,
	"MaxValue" numeric
);

INSERT INTO "LandUseValue" ("ValueTypeID", "LandUseTypeID", "DomainID", "LandTypeID", "LandSubTypeID", "ContinentID",
	"PlantTypeID", "PlantAgeID", "SoilTypeID", "MoistureTypeID", "AboveGroundBiomassID", "DegradationID", "Value", "MinValue", "MaxValue")
SELECT LandUseKey('VALUETYPE/' || vt), LandUseKey('LANDUSETYPE/' || lu), LandUseKey('DOMAIN/' || dom), LandUseKey('LANDTYPE/' || lt),
	LandUseKey('LANDSUBTYPE/' || lst), LandUseKey('CONTINENT/' || cont), LandUseKey('PLANTTYPE/' || pt), LandUseKey('PLANTAGE/' || pa),
	LandUseKey('SOILTYPE/' || st), LandUseKey(mt), LandUseKey('ABOVEGROUNDBIOMASS/' || agb), LandUseKey('DEGRADATIONTYPE/' || deg), v, mn, mx
FROM (VALUES
	-- above-ground biomass: land use, domain, land type, continent, plant type, plant age
	('ABOVEGROUNDBIOMASS', 'FORESTNATURAL', 'TEMPERATE', 'TEMPCONT', NULL, 'AMERICAS', 'BROADLEAF', 'OVER20', NULL, NULL, NULL, NULL, 120, 50, 200),
	('ABOVEGROUNDBIOMASS', 'FORESTNATURAL', 'TEMPERATE', 'TEMPCONT', NULL, 'AMERICAS', 'CONIFER', 'OVER20', NULL, NULL, NULL, NULL, 150, 80, 250),
	('ABOVEGROUNDBIOMASS', 'FORESTNATURAL', 'TEMPERATE', 'TEMPCONT', NULL, 'EUROPE', 'BROADLEAF', 'OVER20', NULL, NULL, NULL, NULL, 130, 60, 220),
	('ABOVEGROUNDBIOMASS', 'FORESTNATURAL', 'TROPICAL', 'TROPMOIST', NULL, 'AFRICA', 'BROADLEAF', 'OVER20', NULL, NULL, NULL, NULL, 260, 160, 430),
	('ABOVEGROUNDBIOMASS', 'FORESTNATURAL', 'BOREAL', 'BOREALCONIF', NULL, 'EUROPE', 'CONIFER', 'OVER20', NULL, NULL, NULL, NULL, 50, 20, 100),
	('ABOVEGROUNDBIOMASS', 'FORESTPLANTATION', 'TEMPERATE', 'TEMPCONT', NULL, 'AMERICAS', 'CONIFER', 'UNDER20', NULL, NULL, NULL, NULL, 60, 20, 120),
	('ABOVEGROUNDBIOMASS', 'FORESTPLANTATION', 'TEMPERATE', 'TEMPCONT', NULL, 'AMERICAS', 'CONIFER', 'OVER20', NULL, NULL, NULL, NULL, 140, 60, 250),
	-- root-to-shoot ratio: domain, land type, biomass class
	('RATIOBELOWGROUNDBIOMASS', NULL, 'TEMPERATE', 'TEMPCONT', NULL, NULL, NULL, NULL, NULL, NULL, 'LT75', NULL, 0.40, 0.21, 1.06),
	('RATIOBELOWGROUNDBIOMASS', NULL, 'TEMPERATE', 'TEMPCONT', NULL, NULL, NULL, NULL, NULL, NULL, '75TO150', NULL, 0.29, 0.24, 0.50),
	('RATIOBELOWGROUNDBIOMASS', NULL, 'TEMPERATE', 'TEMPCONT', NULL, NULL, NULL, NULL, NULL, NULL, 'GT150', NULL, 0.20, 0.12, 0.49),
	('RATIOBELOWGROUNDBIOMASS', NULL, 'TROPICAL', 'TROPMOIST', NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 0.24, 0.22, 0.33),
	('RATIOBELOWGROUNDBIOMASS', NULL, 'BOREAL', 'BOREALCONIF', NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 0.39, 0.23, 0.96),
	-- litter: domain, plant type, litter moisture
	('LITTERCARBONSTOCKS', NULL, 'TEMPERATE', NULL, NULL, NULL, 'BROADLEAF', NULL, NULL, 'LITTERMOISTURE/DRY', NULL, NULL, 26, 10, 58),
	('LITTERCARBONSTOCKS', NULL, 'TEMPERATE', NULL, NULL, NULL, 'BROADLEAF', NULL, NULL, 'LITTERMOISTURE/MOIST', NULL, NULL, 16, 5, 31),
	('LITTERCARBONSTOCKS', NULL, 'TEMPERATE', NULL, NULL, NULL, 'CONIFER', NULL, NULL, 'LITTERMOISTURE/DRY', NULL, NULL, 26, 10, 48),
	('LITTERCARBONSTOCKS', NULL, 'TEMPERATE', NULL, NULL, NULL, 'CONIFER', NULL, NULL, 'LITTERMOISTURE/MOIST', NULL, NULL, 20, 6, 41),
	('LITTERCARBONSTOCKS', NULL, 'TROPICAL', NULL, NULL, NULL, 'BROADLEAF', NULL, NULL, NULL, NULL, NULL, 2.1, 1, 3),
	('LITTERCARBONSTOCKS', NULL, 'BOREAL', NULL, NULL, NULL, 'CONIFER', NULL, NULL, NULL, NULL, NULL, 39, 10, 90),
	-- soil reference carbon: domain, soil type, soil moisture
	('SOILORGANICCSTOCKS', NULL, 'TEMPERATE', NULL, NULL, NULL, NULL, NULL, 'HAC', 'MOISTURETYPE/MOIST', NULL, NULL, 95, 85, 105),
	('SOILORGANICCSTOCKS', NULL, 'TEMPERATE', NULL, NULL, NULL, NULL, NULL, 'HAC', 'MOISTURETYPE/DRY', NULL, NULL, 38, 34, 42),
	('SOILORGANICCSTOCKS', NULL, 'TEMPERATE', NULL, NULL, NULL, NULL, NULL, 'LAC', 'MOISTURETYPE/MOIST', NULL, NULL, 85, 76, 94),
	('SOILORGANICCSTOCKS', NULL, 'TEMPERATE', NULL, NULL, NULL, NULL, NULL, 'SANDY', 'MOISTURETYPE/MOIST', NULL, NULL, 71, 64, 78),
	('SOILORGANICCSTOCKS', NULL, 'TROPICAL', NULL, NULL, NULL, NULL, NULL, 'HAC', 'MOISTURETYPE/MOIST', NULL, NULL, 65, 59, 72),
	('SOILORGANICCSTOCKS', NULL, 'TROPICAL', NULL, NULL, NULL, NULL, NULL, 'LAC', 'MOISTURETYPE/MOIST', NULL, NULL, 47, 42, 52),
	('SOILORGANICCSTOCKS', NULL, 'BOREAL', NULL, NULL, NULL, NULL, NULL, 'HAC', NULL, NULL, NULL, 68, 61, 75),
	-- land-use disturbance factor: land use, domain, tillage, soil moisture, degradation
	('LANDUSEDISTURBANCEFACTOR', 'FORESTNATURAL', NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 1.0, 0.9, 1.1),
	('LANDUSEDISTURBANCEFACTOR', 'FORESTPLANTATION', NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 0.9, 0.8, 1.0),
	('LANDUSEDISTURBANCEFACTOR', 'GRASSLAND', NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'NOMINAL', 1.0, 0.9, 1.1),
	('LANDUSEDISTURBANCEFACTOR', 'GRASSLAND', NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'MODERATE', 0.95, 0.82, 1.08),
	('LANDUSEDISTURBANCEFACTOR', 'GRASSLAND', NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'SEVERE', 0.7, 0.56, 0.84),
	('LANDUSEDISTURBANCEFACTOR', 'GRASSLAND', NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 'IMPROVEDMGMT', 1.14, 0.95, 1.33),
	('LANDUSEDISTURBANCEFACTOR', 'CROPLAND', 'TEMPERATE', NULL, 'FULLTILL', NULL, NULL, NULL, NULL, 'MOISTURETYPE/MOIST', NULL, NULL, 0.69, 0.6, 0.78),
	('LANDUSEDISTURBANCEFACTOR', 'CROPLAND', 'TEMPERATE', NULL, 'REDUCEDTILL', NULL, NULL, NULL, NULL, 'MOISTURETYPE/MOIST', NULL, NULL, 0.75, 0.66, 0.84),
	('LANDUSEDISTURBANCEFACTOR', 'CROPLAND', 'TEMPERATE', NULL, 'NOTILL', NULL, NULL, NULL, NULL, 'MOISTURETYPE/MOIST', NULL, NULL, 0.79, 0.7, 0.88),
	('LANDUSEDISTURBANCEFACTOR', 'CROPLAND', 'TEMPERATE', NULL, 'FULLTILL', NULL, NULL, NULL, NULL, 'MOISTURETYPE/DRY', NULL, NULL, 0.80, 0.71, 0.89),
	('LANDUSEDISTURBANCEFACTOR', 'CROPLAND', 'TEMPERATE', NULL, 'REDUCEDTILL', NULL, NULL, NULL, NULL, 'MOISTURETYPE/DRY', NULL, NULL, 0.82, 0.73, 0.91),
	('LANDUSEDISTURBANCEFACTOR', 'CROPLAND', 'TEMPERATE', NULL, 'NOTILL', NULL, NULL, NULL, NULL, 'MOISTURETYPE/DRY', NULL, NULL, 0.88, 0.79, 0.97),
	-- emission factor of drained organic soils: land use, domain, soil type
	('EMISSIONFACTORS', 'FORESTNATURAL', 'TEMPERATE', NULL, NULL, NULL, NULL, NULL, 'ORGANIC', NULL, NULL, NULL, 0.68, 0.17, 1.19),
	('EMISSIONFACTORS', 'FORESTPLANTATION', 'TEMPERATE', NULL, NULL, NULL, NULL, NULL, 'ORGANIC', NULL, NULL, NULL, 0.68, 0.17, 1.19),
	('EMISSIONFACTORS', 'FORESTNATURAL', 'TROPICAL', NULL, NULL, NULL, NULL, NULL, 'ORGANIC', NULL, NULL, NULL, 1.36, 0.34, 2.38),
	('EMISSIONFACTORS', 'GRASSLAND', 'TEMPERATE', NULL, NULL, NULL, NULL, NULL, 'ORGANIC', NULL, NULL, NULL, 2.5, 0.25, 4.75),
	('EMISSIONFACTORS', 'CROPLAND', 'TEMPERATE', NULL, NULL, NULL, NULL, NULL, 'ORGANIC', NULL, NULL, NULL, 10, 1, 19),
	-- carbon fraction of dry matter, for every land use
	('CARBONFRACTION', NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 0.47, 0.44, 0.49),
	-- grassland biomass carbon: land use, domain, land type, moisture
	('GRASSBIOMASS', 'GRASSLAND', 'TEMPERATE', 'NATIVE', NULL, NULL, NULL, NULL, NULL, 'MOISTURETYPE/MOIST', NULL, NULL, 6.4, 4.2, 8.6),
	('GRASSBIOMASS', 'GRASSLAND', 'TEMPERATE', 'NATIVE', NULL, NULL, NULL, NULL, NULL, 'MOISTURETYPE/DRY', NULL, NULL, 3.1, 2.0, 4.2),
	('GRASSBIOMASS', 'GRASSLAND', 'TEMPERATE', 'IMPROVED', NULL, NULL, NULL, NULL, NULL, 'MOISTURETYPE/MOIST', NULL, NULL, 6.8, 4.5, 9.1),
	('GRASSBIOMASS', 'GRASSLAND', 'TROPICAL', 'NATIVE', NULL, NULL, NULL, NULL, NULL, 'MOISTURETYPE/MOIST', NULL, NULL, 7.6, 5.0, 10.2),
	-- cropland biomass carbon: land use, domain, land type, plant type, crop biomass moisture
	('CROPBIOMASS', 'CROPLAND', 'TEMPERATE', 'ANNUAL', NULL, NULL, 'ANNUALCROP', NULL, NULL, NULL, NULL, NULL, 5, 4, 6),
	('CROPBIOMASS', 'CROPLAND', 'TEMPERATE', 'PERENNIAL', NULL, NULL, 'WOODY', NULL, NULL, 'CROPBIOMASSMOISTURE/MOIST', NULL, NULL, 63, 34, 209),
	('CROPBIOMASS', 'CROPLAND', 'TROPICAL', 'PERENNIAL', NULL, NULL, 'WOODY', NULL, NULL, 'CROPBIOMASSMOISTURE/DRY', NULL, NULL, 9, 3, 24),
	('CROPBIOMASS', 'CROPLAND', 'TROPICAL', 'PERENNIAL', NULL, NULL, 'WOODY', NULL, NULL, 'CROPBIOMASSMOISTURE/MOIST', NULL, NULL, 21, 4, 63),
	-- settlement carbon stock
	('SETTLEMENTCARBON', 'SETTLEMENT', NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 10, 0, 30)
) AS s (vt, lu, dom, lt, lst, cont, pt, pa, st, mt, agb, deg, v, mn, mx);

-- A model's land-use areas with their pools (tonnes C/ha; the disturbance factor and ratio have no unit).
CREATE TABLE "LandUseProject" (
	"LandUseProjectID" uuid PRIMARY KEY DEFAULT gen_random_uuid(),
	"ModelID" uuid NOT NULL REFERENCES "Model" ON DELETE CASCADE,
	"ProjectName" varchar(255) NOT NULL,
	"Area" int NOT NULL,
	"ProjectLife" smallint NOT NULL,
	"LandUseTypeID" uuid,
	"DomainID" uuid,
	"LandTypeID" uuid,
	"LandSubTypeID" uuid,
	"ContinentID" uuid,
	"PlantTypeID" uuid,
	"PlantAgeID" uuid,
	"SoilTypeID" uuid,
	"MoistureTypeID" uuid,
	"SoilMoistureTypeID" uuid,
	"BiomassID" uuid,
	"DegradationID" uuid,
	"LitterTreeTypeID" uuid,
	"LitterMoistureID" uuid,
	"AboveGroundBiomass" numeric,
	"AboveGroundBiomassCarbon" numeric,
	"RootToShootRatio" numeric,
	"BiomassTotalCarbon" numeric,
	"ForestLitter" numeric,
	"GrassLandBiomass" numeric,
	"CropLandBiomass" numeric,
	"MineralSoilSOCref" numeric,
	"LandUseDistFactor" numeric,
	"TotalSoilCarbon" numeric,
	"EmissionFactor" numeric,
	"NonSoilCarbon" numeric,
	"TotalLandUseCarbon" numeric,
	"GrassLandTotalCarbon" numeric,
	"CropLandTotalCarbon" numeric,
	"SettlementTotalCarbon" numeric
);

-- The basis a user gives for a pool value, per area (Guid.Empty for an area not yet saved) and value type.
CREATE TABLE "LandUseBasis" (
	"LandUseBasisID" uuid PRIMARY KEY DEFAULT gen_random_uuid(),
	"ModelID" uuid NOT NULL REFERENCES "Model" ON DELETE CASCADE,
	"ProjectID" uuid NOT NULL,
	"ParameterType" uuid NOT NULL,
	"Basis" text NOT NULL DEFAULT ''
);

-- Guid.Empty, as the screens send an unselected choice, means no choice.
CREATE FUNCTION LandUseChoice(uuid) RETURNS uuid LANGUAGE sql IMMUTABLE AS $$
	SELECT NULLIF($1, '00000000-0000-0000-0000-000000000000'::uuid) $$;

-- The land-use values of one value type that fit the choices: a value's empty choice fits all, and a choice
-- not made takes every value. "Exact" counts the choices a value names and matches.
CREATE FUNCTION LandUseValue_Match("ValueTypeCode" text, lu uuid, dom uuid, lt uuid, lst uuid, cont uuid, pt uuid,
	pa uuid, st uuid, mt uuid, agb uuid, deg uuid)
	RETURNS TABLE ("Value" numeric, "MinValue" numeric, "MaxValue" numeric, "Exact" int) LANGUAGE sql STABLE AS $$
	SELECT v."Value", COALESCE(v."MinValue", v."Value"), COALESCE(v."MaxValue", v."Value"),
		(v."LandUseTypeID" = lu IS TRUE)::int + (v."DomainID" = dom IS TRUE)::int + (v."LandTypeID" = lt IS TRUE)::int + (v."LandSubTypeID" = lst IS TRUE)::int
		+ (v."ContinentID" = cont IS TRUE)::int + (v."PlantTypeID" = pt IS TRUE)::int + (v."PlantAgeID" = pa IS TRUE)::int + (v."SoilTypeID" = st IS TRUE)::int
		+ (v."MoistureTypeID" = mt IS TRUE)::int + (v."AboveGroundBiomassID" = agb IS TRUE)::int + (v."DegradationID" = deg IS TRUE)::int
	FROM "LandUseValue" v JOIN "Lookup" t ON t."LookupID" = v."ValueTypeID"
	WHERE t."TypeCode" = 'VALUETYPE' AND t."Code" = "ValueTypeCode"
		AND (v."LandUseTypeID" IS NULL OR lu IS NULL OR v."LandUseTypeID" = lu)
		AND (v."DomainID" IS NULL OR dom IS NULL OR v."DomainID" = dom)
		AND (v."LandTypeID" IS NULL OR lt IS NULL OR v."LandTypeID" = lt)
		AND (v."LandSubTypeID" IS NULL OR lst IS NULL OR v."LandSubTypeID" = lst)
		AND (v."ContinentID" IS NULL OR cont IS NULL OR v."ContinentID" = cont)
		AND (v."PlantTypeID" IS NULL OR pt IS NULL OR v."PlantTypeID" = pt)
		AND (v."PlantAgeID" IS NULL OR pa IS NULL OR v."PlantAgeID" = pa)
		AND (v."SoilTypeID" IS NULL OR st IS NULL OR v."SoilTypeID" = st)
		AND (v."MoistureTypeID" IS NULL OR mt IS NULL OR v."MoistureTypeID" = mt)
		AND (v."AboveGroundBiomassID" IS NULL OR agb IS NULL OR v."AboveGroundBiomassID" = agb)
		AND (v."DegradationID" IS NULL OR deg IS NULL OR v."DegradationID" = deg)
$$;

-- The default value: the mean of the fitting values that match most choices; 0 when none fits.
CREATE FUNCTION LandUseValue_Get("ValueTypeCode" text, lu uuid DEFAULT NULL, dom uuid DEFAULT NULL, lt uuid DEFAULT NULL,
	lst uuid DEFAULT NULL, cont uuid DEFAULT NULL, pt uuid DEFAULT NULL, pa uuid DEFAULT NULL, st uuid DEFAULT NULL,
	mt uuid DEFAULT NULL, agb uuid DEFAULT NULL, deg uuid DEFAULT NULL) RETURNS numeric LANGUAGE sql STABLE AS $$
	WITH m AS (SELECT * FROM LandUseValue_Match($1, $2, $3, $4, $5, $6, $7, $8, $9, $10, $11, $12))
	SELECT COALESCE(trim_scale(round(avg(m."Value"), 4)), 0) FROM m WHERE m."Exact" = (SELECT max("Exact") FROM m)
$$;

CREATE FUNCTION LandUseValueType(text) RETURNS uuid LANGUAGE sql STABLE AS $$
	SELECT "LookupID" FROM "Lookup" WHERE "TypeCode" = 'VALUETYPE' AND "Code" = $1 $$;

CREATE FUNCTION LandUseCode(uuid) RETURNS text LANGUAGE sql STABLE AS $$
	SELECT "Code"::text FROM "Lookup" WHERE "LookupID" = $1 $$;

CREATE FUNCTION LandUseRound(numeric) RETURNS numeric LANGUAGE sql IMMUTABLE AS $$ SELECT trim_scale(round($1, 4)) $$;

-- Forest_GetRangeValues: the range of the values of a type that fit the choices given; NULLs when none fits.
CREATE FUNCTION Forest_GetRangeValues("ValueTypeCode" text DEFAULT NULL, "LandUseTypeID" uuid DEFAULT NULL,
	"DomainID" uuid DEFAULT NULL, "LandTypeID" uuid DEFAULT NULL, "LandSubTypeID" uuid DEFAULT NULL,
	"ContinentID" uuid DEFAULT NULL, "PlantTypeID" uuid DEFAULT NULL, "PlantAgeID" uuid DEFAULT NULL,
	"SoilTypeID" uuid DEFAULT NULL, "MoistureTypeID" uuid DEFAULT NULL, "AboveGroundBiomassID" uuid DEFAULT NULL,
	"DegradationID" uuid DEFAULT NULL) RETURNS TABLE ("MinValue" numeric, "MaxValue" numeric) LANGUAGE sql STABLE AS $$
	SELECT trim_scale(min(m."MinValue")), trim_scale(max(m."MaxValue"))
	FROM LandUseValue_Match($1, LandUseChoice($2), LandUseChoice($3), LandUseChoice($4), LandUseChoice($5), LandUseChoice($6),
		LandUseChoice($7), LandUseChoice($8), LandUseChoice($9), LandUseChoice($10), LandUseChoice($11), LandUseChoice($12)) m
$$;

-- The entries of a choice list that some land-use value fitting the choices names, in list order. The land
-- use type must be the value's own, but for soil and moisture lists a value for all land uses counts too.
CREATE FUNCTION LandUseListEntries(t text, lu uuid, dom uuid, lt uuid, lst uuid, cont uuid, pt uuid, pa uuid)
	RETURNS uuid[] LANGUAGE sql STABLE AS $$
	SELECT array_agg(l."LookupID" ORDER BY l."SortOrder", l."Description") FROM "Lookup" l
	WHERE l."TypeCode" = t AND EXISTS (SELECT 1 FROM "LandUseValue" v
		WHERE l."LookupID" IN (v."DomainID", v."LandTypeID", v."LandSubTypeID", v."ContinentID", v."PlantTypeID",
			v."PlantAgeID", v."SoilTypeID", v."MoistureTypeID", v."AboveGroundBiomassID", v."DegradationID")
			AND (lu IS NULL OR v."LandUseTypeID" = lu
				OR (v."LandUseTypeID" IS NULL AND t IN ('SOILTYPE', 'MOISTURETYPE', 'LITTERMOISTURE')))
			AND (dom IS NULL OR v."DomainID" IS NULL OR v."DomainID" = dom)
			AND (lt IS NULL OR v."LandTypeID" IS NULL OR v."LandTypeID" = lt)
			AND (lst IS NULL OR v."LandSubTypeID" IS NULL OR v."LandSubTypeID" = lst)
			AND (cont IS NULL OR v."ContinentID" IS NULL OR v."ContinentID" = cont)
			AND (pt IS NULL OR v."PlantTypeID" IS NULL OR v."PlantTypeID" = pt)
			AND (pa IS NULL OR v."PlantAgeID" IS NULL OR v."PlantAgeID" = pa))
$$;

-- GetLandUseLookupList_S: one table per choice list, the land use types first (with a blank entry for no
-- choice). The lists domain, land type, land sub type, continent, plant type and plant age each narrow by
-- the choices before them; where a choice is not in its narrowed list the screen takes the list's first
-- entry, and so do the lists after it. The other lists narrow by all those choices. A list that no value
-- narrows holds all its entries.
CREATE FUNCTION GetLandUseLookupList_S("LandUseTypeID" uuid DEFAULT NULL, "DomainID" uuid DEFAULT NULL,
	"LandTypeID" uuid DEFAULT NULL, "LandSubTypeID" uuid DEFAULT NULL, "ContinentID" uuid DEFAULT NULL,
	"PlantTypeID" uuid DEFAULT NULL, "PlantAgeID" uuid DEFAULT NULL) RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
DECLARE
	lu uuid := LandUseChoice($1);
	chosen uuid[] := ARRAY[LandUseChoice($2), LandUseChoice($3), LandUseChoice($4), LandUseChoice($5), LandUseChoice($6),
		LandUseChoice($7)];
	e uuid[] := ARRAY[NULL, NULL, NULL, NULL, NULL, NULL]::uuid[];
	levels text[] := ARRAY['DOMAIN', 'LANDTYPE', 'LANDSUBTYPE', 'CONTINENT', 'PLANTTYPE', 'PLANTAGE'];
	t text;
	k int;
	n int := 0;
	c refcursor;
	narrowed uuid[];
	filtered boolean := num_nonnulls($1, $2, $3, $4, $5, $6, $7) > 0;
BEGIN
	FOREACH t IN ARRAY ARRAY['LANDUSETYPE', 'DOMAIN', 'LANDTYPE', 'LANDSUBTYPE', 'CONTINENT', 'PLANTTYPE', 'PLANTAGE',
		'ABOVEGROUNDBIOMASS', 'SOILTYPE', 'MOISTURETYPE', 'DEGRADATIONTYPE', 'LITTERPLANT', 'LITTERMOISTURE', 'CROPBIOMASSMOISTURE'] LOOP
		n := n + 1;
		c := 'landuselist_' || n;
		narrowed := NULL;
		k := array_position(levels, t);
		IF filtered AND t <> 'LANDUSETYPE' THEN
			narrowed := LandUseListEntries(t, lu, e[1], e[2], e[3], e[4], e[5], e[6]);
		END IF;
		IF k IS NOT NULL AND narrowed IS NOT NULL THEN
			e[k] := CASE WHEN chosen[k] = ANY (narrowed) THEN chosen[k] ELSE narrowed[1] END;
		END IF;
		OPEN c FOR
			SELECT x."LookupID", x."TypeCode", x."Code", x."Description", x."Information" FROM (
				SELECT '00000000-0000-0000-0000-000000000000'::uuid AS "LookupID", t::varchar AS "TypeCode", ''::varchar AS "Code",
					''::varchar AS "Description", NULL::text AS "Information", -1 AS "SortOrder"
				WHERE t = 'LANDUSETYPE'
				UNION ALL
				SELECT l."LookupID", l."TypeCode", l."Code", l."Description", l."Information", l."SortOrder" FROM "Lookup" l
				WHERE l."TypeCode" = t AND (narrowed IS NULL OR l."LookupID" = ANY (narrowed))) x
			ORDER BY x."SortOrder", x."Description";
		RETURN NEXT c;
	END LOOP;
END $$;

-- The pools grid rows: label ([XX(YY)] is where the screen writes the default and its range), default value,
-- the value used (the default until the user edits it), whether the user may edit it, and the value type
-- a basis is noted for (Guid.Empty for computed rows).
CREATE FUNCTION LandUsePoolRow(ord int, label text, val numeric, code text)
	RETURNS TABLE ("Ord" int, "PoolsParameters" text, "CurrentValue" numeric, "UserData" numeric, "Editable" text, "ParamType" uuid)
	LANGUAGE sql STABLE AS $$
	SELECT ord, label, LandUseRound(val), LandUseRound(val), CASE WHEN code IS NULL THEN 'N' ELSE 'Y' END,
		COALESCE(LandUseValueType(code), '00000000-0000-0000-0000-000000000000'::uuid)
$$;

-- The forest pools from the user's values; an organic soil (Emission rows) has no soil stock.
CREATE FUNCTION LandUseForestPools(agb numeric, rs numeric, litter numeric, socref numeric, distfactor numeric,
	ef numeric, organic boolean, life int,
	OUT "AboveGroundBiomassCarbon" numeric, OUT "BiomassTotalCarbon" numeric, OUT "TotalSoilCarbon" numeric,
	OUT "NonSoilCarbon" numeric, OUT "TotalLandUseCarbon" numeric) LANGUAGE plpgsql STABLE AS $$
BEGIN
	"AboveGroundBiomassCarbon" := agb * LandUseValue_Get('CARBONFRACTION');
	"BiomassTotalCarbon" := "AboveGroundBiomassCarbon" * (1 + rs);
	"NonSoilCarbon" := "BiomassTotalCarbon" + litter;
	IF organic THEN
		"TotalSoilCarbon" := 0;
		"TotalLandUseCarbon" := "NonSoilCarbon" - ef * COALESCE(life, 0);
	ELSE
		"TotalSoilCarbon" := socref * distfactor;
		"TotalLandUseCarbon" := "NonSoilCarbon" + "TotalSoilCarbon";
	END IF;
END $$;

-- GetLandUseCalculation_S: the pools grid for the choices made, from the land-use values. Settlement has
-- one row; grassland and cropland 3 rows on organic soils, 6 on mineral soils; forest 7 or 10.
CREATE FUNCTION GetLandUseCalculation_S("LandUseTypeID" uuid DEFAULT NULL, "DomainID" uuid DEFAULT NULL,
	"LandTypeID" uuid DEFAULT NULL, "ContinentID" uuid DEFAULT NULL, "PlantTypeID" uuid DEFAULT NULL,
	"PlantAgeID" uuid DEFAULT NULL, "SoilTypeID" uuid DEFAULT NULL, "MoistureTypeID" uuid DEFAULT NULL,
	"SoilMoistureTypeID" uuid DEFAULT NULL, "DegradationID" uuid DEFAULT NULL, "LandSubTypeID" uuid DEFAULT NULL,
	"AboveGroundBiomassID" uuid DEFAULT NULL, "LitterPlantTypeID" uuid DEFAULT NULL, "LitterMoistureTypeID" uuid DEFAULT NULL,
	"Format" smallint DEFAULT 1)
	RETURNS TABLE ("PoolsParameters" text, "CurrentValue" numeric, "UserData" numeric, "Editable" text, "ParamType" uuid)
	LANGUAGE plpgsql STABLE AS $$
DECLARE
	lu uuid := LandUseChoice($1); dom uuid := LandUseChoice($2); lt uuid := LandUseChoice($3);
	cont uuid := LandUseChoice($4); pt uuid := LandUseChoice($5); pa uuid := LandUseChoice($6);
	st uuid := LandUseChoice($7); mt uuid := LandUseChoice($8); smt uuid := LandUseChoice($9);
	deg uuid := LandUseChoice($10); lst uuid := LandUseChoice($11); agbid uuid := LandUseChoice($12);
	litmt uuid := LandUseChoice($14);
	kind text := LandUseCode(LandUseChoice($1));
	organic boolean := COALESCE(LandUseCode(LandUseChoice($7)) = 'ORGANIC', false);
	agb numeric; rs numeric; litter numeric; soc numeric; f numeric; ef numeric; bio numeric;
	p record;
BEGIN
	IF kind IN ('FORESTNATURAL', 'FORESTPLANTATION') THEN
		agb := LandUseValue_Get('ABOVEGROUNDBIOMASS', lu, dom, lt, NULL, cont, pt, pa);
		rs := LandUseValue_Get('RATIOBELOWGROUNDBIOMASS', lu, dom, lt, agb => agbid);
		litter := LandUseValue_Get('LITTERCARBONSTOCKS', lu, dom, pt => pt, mt => litmt);
		ef := LandUseValue_Get('EMISSIONFACTORS', lu, dom, st => st);
		soc := LandUseValue_Get('SOILORGANICCSTOCKS', lu, dom, st => st, mt => mt);
		f := LandUseValue_Get('LANDUSEDISTURBANCEFACTOR', lu, dom, mt => mt);
		p := LandUseForestPools(agb, rs, litter, soc, f, ef, organic, NULL);
		RETURN QUERY SELECT r."PoolsParameters", r."CurrentValue", r."UserData", r."Editable", r."ParamType" FROM (
			SELECT * FROM LandUsePoolRow(0, 'Above-ground biomass (tonnes d.m./ha) [XX(YY)]', agb, 'ABOVEGROUNDBIOMASS')
			UNION ALL SELECT * FROM LandUsePoolRow(1, 'Above-ground biomass carbon (tonnes C/ha) [XX(YY)]', p."AboveGroundBiomassCarbon", NULL)
			UNION ALL SELECT * FROM LandUsePoolRow(2, 'Root-to-shoot ratio [XX(YY)]', rs, 'RATIOBELOWGROUNDBIOMASS')
			UNION ALL SELECT * FROM LandUsePoolRow(3, 'Total biomass carbon (tonnes C/ha) [XX(YY)]', p."BiomassTotalCarbon", NULL)
			UNION ALL SELECT * FROM LandUsePoolRow(4, 'Litter carbon (tonnes C/ha) [XX(YY)]', litter, 'LITTERCARBONSTOCKS')
			UNION ALL SELECT * FROM LandUsePoolRow(5, 'Emission factor, organic soil (tonnes C/ha/yr) [XX(YY)]', ef, 'EMISSIONFACTORS') WHERE organic
			UNION ALL SELECT * FROM LandUsePoolRow(6, 'Total land-use carbon (tonnes C/ha) [XX(YY)]', p."TotalLandUseCarbon", NULL) WHERE organic
			UNION ALL SELECT * FROM LandUsePoolRow(5, 'Soil organic carbon reference stock (tonnes C/ha) [XX(YY)]', soc, 'SOILORGANICCSTOCKS') WHERE NOT organic
			UNION ALL SELECT * FROM LandUsePoolRow(6, 'Land-use disturbance factor [XX(YY)]', f, 'LANDUSEDISTURBANCEFACTOR') WHERE NOT organic
			UNION ALL SELECT * FROM LandUsePoolRow(7, 'Total soil carbon (tonnes C/ha) [XX(YY)]', p."TotalSoilCarbon", NULL) WHERE NOT organic
			UNION ALL SELECT * FROM LandUsePoolRow(8, 'Non-soil carbon (tonnes C/ha) [XX(YY)]', p."NonSoilCarbon", NULL) WHERE NOT organic
			UNION ALL SELECT * FROM LandUsePoolRow(9, 'Total land-use carbon (tonnes C/ha)', p."TotalLandUseCarbon", NULL) WHERE NOT organic
		) r ORDER BY r."Ord";
	ELSIF kind IN ('GRASSLAND', 'CROPLAND') THEN
		IF kind = 'GRASSLAND' THEN
			bio := LandUseValue_Get('GRASSBIOMASS', lu, dom, lt, mt => mt);
			f := LandUseValue_Get('LANDUSEDISTURBANCEFACTOR', lu, dom, mt => mt, deg => deg);
			soc := LandUseValue_Get('SOILORGANICCSTOCKS', lu, dom, st => st, mt => mt);
		ELSE
			bio := LandUseValue_Get('CROPBIOMASS', lu, dom, lt, lst, cont, pt, pa, mt => mt);
			f := LandUseValue_Get('LANDUSEDISTURBANCEFACTOR', lu, dom, lst => lst, mt => smt);
			soc := LandUseValue_Get('SOILORGANICCSTOCKS', lu, dom, st => st, mt => smt);
		END IF;
		ef := LandUseValue_Get('EMISSIONFACTORS', lu, dom, st => st);
		RETURN QUERY SELECT r."PoolsParameters", r."CurrentValue", r."UserData", r."Editable", r."ParamType" FROM (
			SELECT * FROM LandUsePoolRow(0, CASE kind WHEN 'GRASSLAND' THEN 'Grassland' ELSE 'Cropland' END
				|| ' biomass carbon (tonnes C/ha) [XX(YY)]', bio, CASE kind WHEN 'GRASSLAND' THEN 'GRASSBIOMASS' ELSE 'CROPBIOMASS' END)
			UNION ALL SELECT * FROM LandUsePoolRow(1, 'Emission factor, organic soil (tonnes C/ha/yr) [XX(YY)]', ef, 'EMISSIONFACTORS') WHERE organic
			UNION ALL SELECT * FROM LandUsePoolRow(2, 'Total land-use carbon (tonnes C/ha)', bio, NULL) WHERE organic
			UNION ALL SELECT * FROM LandUsePoolRow(1, 'Soil organic carbon reference stock (tonnes C/ha)', soc, 'SOILORGANICCSTOCKS') WHERE NOT organic
			UNION ALL SELECT * FROM LandUsePoolRow(2, 'Land-use disturbance factor' || CASE kind WHEN 'CROPLAND' THEN ' [XX(YY)]' ELSE '' END,
				f, 'LANDUSEDISTURBANCEFACTOR') WHERE NOT organic
			UNION ALL SELECT * FROM LandUsePoolRow(3, 'Total soil carbon (tonnes C/ha)', soc * f, NULL) WHERE NOT organic
			UNION ALL SELECT * FROM LandUsePoolRow(4, 'Non-soil carbon (tonnes C/ha)', bio, NULL) WHERE NOT organic
			UNION ALL SELECT * FROM LandUsePoolRow(5, 'Total land-use carbon (tonnes C/ha)', bio + soc * f, NULL) WHERE NOT organic
		) r ORDER BY r."Ord";
	ELSIF kind = 'SETTLEMENT' THEN
		RETURN QUERY SELECT r."PoolsParameters", r."CurrentValue", r."UserData", r."Editable", r."ParamType"
			FROM LandUsePoolRow(0, 'Settlement carbon stock (tonnes C/ha) [XX(YY)]', LandUseValue_Get('SETTLEMENTCARBON', lu), 'SETTLEMENTCARBON') r;
	END IF;
END $$;

-- GetLandUseCalculation_S_UserData: the forest pools recomputed from the values in the grid (arguments in row
-- order: on an organic soil the soil rows come as 0, on a mineral soil the emission factor does).
CREATE FUNCTION GetLandUseCalculation_S_UserData("AboveGroundBiomass" numeric DEFAULT 0, "AboveGroundBiomassCarbon" numeric DEFAULT 0,
	"RootToShootRatio" numeric DEFAULT 0, "BiomassTotalCarbon" numeric DEFAULT 0, "ForestLitter" numeric DEFAULT 0,
	"MineralSoilSOCref" numeric DEFAULT 0, "LandUseDistFactor" numeric DEFAULT 0, "TotalSoilCarbon" numeric DEFAULT 0,
	"EmissionFactor" numeric DEFAULT 0, "TotalLandUseCarbon" numeric DEFAULT 0, "ProjectLife" smallint DEFAULT NULL,
	"SoilType" uuid DEFAULT NULL)
	RETURNS TABLE ("AboveGroundBiomass" numeric, "AboveGroundBiomassCarbon" numeric, "RootToShootRatio" numeric,
		"BiomassTotalCarbon" numeric, "ForestLitter" numeric, "EmissionFactor" numeric, "TotalLandUseCarbon" numeric,
		"MineralSoilSOCref" numeric, "LandUseDistFactor" numeric, "TotalSoilCarbon" numeric, "TotalNonSoilCarbon" numeric)
	LANGUAGE sql STABLE AS $$
	SELECT LandUseRound($1), LandUseRound(p."AboveGroundBiomassCarbon"), LandUseRound($3), LandUseRound(p."BiomassTotalCarbon"),
		LandUseRound($5), LandUseRound($9), LandUseRound(p."TotalLandUseCarbon"), LandUseRound($6), LandUseRound($7),
		LandUseRound(p."TotalSoilCarbon"), LandUseRound(p."NonSoilCarbon")
	FROM LandUseForestPools(COALESCE($1, 0), COALESCE($3, 0), COALESCE($5, 0), COALESCE($6, 0), COALESCE($7, 0), COALESCE($9, 0),
		COALESCE(LandUseCode($12) = 'ORGANIC', false), $11) p
$$;

-- Grassland and cropland pools from the grid's values (biomass, soil reference carbon, disturbance factor,
-- emission factor); the totals passed in are recomputed.
CREATE FUNCTION LandUseBiomassPools(bio numeric, socref numeric, distfactor numeric, ef numeric, life int, soiltype uuid,
	OUT "Biomass" numeric, OUT "EmissionFactor" numeric, OUT "TotalCarbon" numeric, OUT "MineralSoilSOCref" numeric,
	OUT "LandUseDistFactor" numeric, OUT "TotalSoilCarbon" numeric, OUT "NonSoilCarbon" numeric) LANGUAGE plpgsql STABLE AS $$
BEGIN
	"Biomass" := LandUseRound(COALESCE(bio, 0));
	"EmissionFactor" := LandUseRound(COALESCE(ef, 0));
	"MineralSoilSOCref" := LandUseRound(COALESCE(socref, 0));
	"LandUseDistFactor" := LandUseRound(COALESCE(distfactor, 0));
	"NonSoilCarbon" := "Biomass";
	IF COALESCE(LandUseCode(soiltype) = 'ORGANIC', false) THEN
		"TotalSoilCarbon" := 0;
		"TotalCarbon" := LandUseRound("NonSoilCarbon" - "EmissionFactor" * COALESCE(life, 0));
	ELSE
		"TotalSoilCarbon" := LandUseRound("MineralSoilSOCref" * "LandUseDistFactor");
		"TotalCarbon" := LandUseRound("NonSoilCarbon" + "TotalSoilCarbon");
	END IF;
END $$;

CREATE FUNCTION GetGrasslandLandUseCalculation_S_UserData("GrassLandBiomass" numeric DEFAULT 0, "MineralSoilSOCref" numeric DEFAULT 0,
	"LandUseDistFactor" numeric DEFAULT 0, "TotalSoilCarbon" numeric DEFAULT 0, "EmissionFactor" numeric DEFAULT 0,
	"GrassLandTotalCarbon" numeric DEFAULT 0, "ProjectLife" smallint DEFAULT NULL, "SoilTypeID" uuid DEFAULT NULL)
	RETURNS TABLE ("GrassLandBiomass" numeric, "EmissionFactor" numeric, "GrassLandTotalCarbon" numeric, "MineralSoilSOCref" numeric,
		"LandUseDistFactor" numeric, "TotalSoilCarbon" numeric, "NonSoilCarbon" numeric) LANGUAGE sql STABLE AS $$
	SELECT * FROM LandUseBiomassPools($1, $2, $3, $5, $7, $8)
$$;

CREATE FUNCTION GetCroplandLandUseCalculation_S_UserData("CropLandBiomass" numeric DEFAULT 0, "MineralSoilSOCref" numeric DEFAULT 0,
	"LandUseDistFactor" numeric DEFAULT 0, "TotalSoilCarbon" numeric DEFAULT 0, "EmissionFactor" numeric DEFAULT 0,
	"CropLandTotalCarbon" numeric DEFAULT 0, "ProjectLife" smallint DEFAULT NULL, "SoilTypeID" uuid DEFAULT NULL)
	RETURNS TABLE ("CropLandBiomass" numeric, "EmissionFactor" numeric, "CropLandTotalCarbon" numeric, "MineralSoilSOCref" numeric,
		"LandUseDistFactor" numeric, "TotalSoilCarbon" numeric, "NonSoilCarbon" numeric) LANGUAGE sql STABLE AS $$
	SELECT * FROM LandUseBiomassPools($1, $2, $3, $5, $7, $8)
$$;

-- The areas: by model for the summary, or one area.
CREATE FUNCTION LandUseProject_S("ModelID" uuid DEFAULT NULL, "LandUseProjectID" uuid DEFAULT NULL)
	RETURNS TABLE ("LandUseProjectID" uuid, "ModelID" uuid, "ProjectName" varchar, "ProjectType" text, "Area" int,
		"ProjectLife" smallint, "LandUseType" varchar, "Domain" varchar, "LandType" varchar, "NonSoilCarbon" numeric,
		"LandUseTypeID" uuid, "DomainID" uuid, "LandTypeID" uuid, "LandSubTypeID" uuid, "ContinentID" uuid,
		"PlantTypeID" uuid, "PlantAgeID" uuid, "SoilTypeID" uuid, "MoistureTypeID" uuid, "SoilMoistureTypeID" uuid,
		"BiomassID" uuid, "DegradationID" uuid, "LitterTreeTypeID" uuid, "LitterMoistureID" uuid) LANGUAGE sql STABLE AS $$
	SELECT p."LandUseProjectID", p."ModelID", p."ProjectName",
		CASE WHEN lu."Code" LIKE 'FOREST%' THEN 'Forest' ELSE lu."Description" END, p."Area", p."ProjectLife",
		lu."Description", d."Description", lt."Description", p."NonSoilCarbon", p."LandUseTypeID", p."DomainID", p."LandTypeID",
		p."LandSubTypeID", p."ContinentID", p."PlantTypeID", p."PlantAgeID", p."SoilTypeID", p."MoistureTypeID",
		p."SoilMoistureTypeID", p."BiomassID", p."DegradationID", p."LitterTreeTypeID", p."LitterMoistureID"
	FROM "LandUseProject" p
		LEFT JOIN "Lookup" lu ON lu."LookupID" = p."LandUseTypeID"
		LEFT JOIN "Lookup" d ON d."LookupID" = p."DomainID"
		LEFT JOIN "Lookup" lt ON lt."LookupID" = p."LandTypeID"
	WHERE ($1 IS NULL OR p."ModelID" = $1) AND ($2 IS NULL OR p."LandUseProjectID" = $2) AND num_nonnulls($1, $2) > 0
	ORDER BY p."ProjectName", lu."SortOrder"
$$;

-- The pools of one area, as the entry screen fills its grid.
CREATE FUNCTION GetAreaCalculationValues_S("LandUseProjectID" uuid)
	RETURNS TABLE ("LandUseProjectID" uuid, "AboveGroundBiomass" numeric, "AboveGroundBiomassCarbon" numeric, "RootToShootRatio" numeric,
		"BiomassTotalCarbon" numeric, "ForestLitter" numeric, "GrassLandBiomass" numeric, "CropLandBiomass" numeric,
		"MineralSoilSOCref" numeric, "LandUseDistFactor" numeric, "TotalSoilCarbon" numeric, "EmissionFactor" numeric,
		"NonSoilCarbon" numeric, "TotalLandUseCarbon" numeric, "GrassLandTotalCarbon" numeric, "CropLandTotalCarbon" numeric,
		"SettlementTotalCarbon" numeric) LANGUAGE sql STABLE AS $$
	SELECT p."LandUseProjectID", p."AboveGroundBiomass", p."AboveGroundBiomassCarbon", p."RootToShootRatio", p."BiomassTotalCarbon",
		p."ForestLitter", p."GrassLandBiomass", p."CropLandBiomass", p."MineralSoilSOCref", p."LandUseDistFactor", p."TotalSoilCarbon",
		p."EmissionFactor", p."NonSoilCarbon", p."TotalLandUseCarbon", p."GrassLandTotalCarbon", p."CropLandTotalCarbon",
		p."SettlementTotalCarbon"
	FROM "LandUseProject" p WHERE p."LandUseProjectID" = $1
$$;

CREATE FUNCTION GetLandUseCalculation_S_Project("LandUseProjectID" uuid DEFAULT NULL)
	RETURNS SETOF refcursor LANGUAGE plpgsql AS $$
DECLARE
	c refcursor := 'landusecalculation';
BEGIN
	OPEN c FOR SELECT * FROM GetAreaCalculationValues_S($1);
	RETURN NEXT c;
END $$;

-- Derived values of a saved area: the non-soil carbon, and on an organic soil the total after the
-- project life's emissions.
CREATE FUNCTION LandUseProject_Derive(id uuid) RETURNS void LANGUAGE plpgsql AS $$
BEGIN
	UPDATE "LandUseProject" p SET
		"NonSoilCarbon" = COALESCE(LandUseRound(p."BiomassTotalCarbon" + p."ForestLitter"), p."GrassLandBiomass", p."CropLandBiomass",
			p."SettlementTotalCarbon"),
		"TotalLandUseCarbon" = CASE WHEN o AND p."TotalLandUseCarbon" IS NOT NULL
			THEN LandUseRound(p."BiomassTotalCarbon" + p."ForestLitter" - p."EmissionFactor" * p."ProjectLife") ELSE p."TotalLandUseCarbon" END,
		"GrassLandTotalCarbon" = CASE WHEN o AND p."GrassLandTotalCarbon" IS NOT NULL
			THEN LandUseRound(p."GrassLandBiomass" - p."EmissionFactor" * p."ProjectLife") ELSE p."GrassLandTotalCarbon" END,
		"CropLandTotalCarbon" = CASE WHEN o AND p."CropLandTotalCarbon" IS NOT NULL
			THEN LandUseRound(p."CropLandBiomass" - p."EmissionFactor" * p."ProjectLife") ELSE p."CropLandTotalCarbon" END
	FROM (SELECT COALESCE(LandUseCode(q."SoilTypeID") = 'ORGANIC', false) AS o FROM "LandUseProject" q WHERE q."LandUseProjectID" = id) s
	WHERE p."LandUseProjectID" = id;
END $$;

CREATE FUNCTION LandUseProject_I("ModelID" uuid, "ProjectName" text, "Area" int, "ProjectLife" smallint,
	"LandUseTypeID" uuid DEFAULT NULL, "DomainID" uuid DEFAULT NULL, "SoilTypeID" uuid DEFAULT NULL, "MoistureTypeID" uuid DEFAULT NULL,
	"LandTypeID" uuid DEFAULT NULL, "DegradationID" uuid DEFAULT NULL, "LandSubTypeID" uuid DEFAULT NULL, "PlantTypeID" uuid DEFAULT NULL,
	"ContinentID" uuid DEFAULT NULL, "PlantAgeID" uuid DEFAULT NULL, "SoilMoistureTypeID" uuid DEFAULT NULL, "BiomassRange" uuid DEFAULT NULL,
	"LitterMoistureID" uuid DEFAULT NULL, "LitterTreeTypeID" uuid DEFAULT NULL,
	"GrassLandBiomass" numeric DEFAULT NULL, "CropLandBiomass" numeric DEFAULT NULL, "AboveGroundBiomass" numeric DEFAULT NULL,
	"AboveGroundBiomassCarbon" numeric DEFAULT NULL, "RootToShootRatio" numeric DEFAULT NULL, "BiomassTotalCarbon" numeric DEFAULT NULL,
	"ForestLitter" numeric DEFAULT NULL, "MineralSoilSOCref" numeric DEFAULT NULL, "LandUseDistFactor" numeric DEFAULT NULL,
	"TotalSoilCarbon" numeric DEFAULT NULL, "EmissionFactor" numeric DEFAULT NULL, "TotalLandUseCarbon" numeric DEFAULT NULL,
	"GrassLandTotalCarbon" numeric DEFAULT NULL, "CropLandTotalCarbon" numeric DEFAULT NULL, "SettlementTotalCarbon" numeric DEFAULT NULL)
	RETURNS void LANGUAGE plpgsql AS $$
DECLARE
	id uuid := gen_random_uuid();
BEGIN
	INSERT INTO "LandUseProject" VALUES (id, $1, $2, $3, $4, LandUseChoice($5), LandUseChoice($6), LandUseChoice($9),
		LandUseChoice($11), LandUseChoice($13), LandUseChoice($12), LandUseChoice($14), LandUseChoice($7), LandUseChoice($8),
		LandUseChoice($15), LandUseChoice($16), LandUseChoice($10), LandUseChoice($18), LandUseChoice($17),
		$21, $22, $23, $24, $25, $19, $20, $26, $27, $28, $29, NULL, $30, $31, $32, $33);
	PERFORM LandUseProject_Derive(id);
	-- Bases noted while the area was new belong to it now.
	UPDATE "LandUseBasis" b SET "ProjectID" = id
	WHERE b."ModelID" = $1 AND b."ProjectID" = '00000000-0000-0000-0000-000000000000'::uuid;
END $$;

CREATE FUNCTION LandUseProject_U("LandUseProjectID" uuid, "ProjectName" text, "Area" int, "ProjectLife" smallint,
	"LandUseTypeID" uuid DEFAULT NULL, "DomainID" uuid DEFAULT NULL, "SoilTypeID" uuid DEFAULT NULL, "MoistureTypeID" uuid DEFAULT NULL,
	"LandTypeID" uuid DEFAULT NULL, "DegradationID" uuid DEFAULT NULL, "LandSubTypeID" uuid DEFAULT NULL, "PlantTypeID" uuid DEFAULT NULL,
	"ContinentID" uuid DEFAULT NULL, "PlantAgeID" uuid DEFAULT NULL, "SoilMoistureTypeID" uuid DEFAULT NULL, "BiomassRange" uuid DEFAULT NULL,
	"LitterMoistureID" uuid DEFAULT NULL, "LitterTreeTypeID" uuid DEFAULT NULL,
	"GrassLandBiomass" numeric DEFAULT NULL, "CropLandBiomass" numeric DEFAULT NULL, "AboveGroundBiomass" numeric DEFAULT NULL,
	"AboveGroundBiomassCarbon" numeric DEFAULT NULL, "RootToShootRatio" numeric DEFAULT NULL, "BiomassTotalCarbon" numeric DEFAULT NULL,
	"ForestLitter" numeric DEFAULT NULL, "MineralSoilSOCref" numeric DEFAULT NULL, "LandUseDistFactor" numeric DEFAULT NULL,
	"TotalSoilCarbon" numeric DEFAULT NULL, "EmissionFactor" numeric DEFAULT NULL, "TotalLandUseCarbon" numeric DEFAULT NULL,
	"GrassLandTotalCarbon" numeric DEFAULT NULL, "CropLandTotalCarbon" numeric DEFAULT NULL, "SettlementTotalCarbon" numeric DEFAULT NULL)
	RETURNS void LANGUAGE plpgsql AS $$
#variable_conflict use_column
BEGIN
	UPDATE "LandUseProject" SET "ProjectName" = $2, "Area" = $3, "ProjectLife" = $4, "LandUseTypeID" = LandUseChoice($5),
		"DomainID" = LandUseChoice($6), "SoilTypeID" = LandUseChoice($7), "MoistureTypeID" = LandUseChoice($8),
		"LandTypeID" = LandUseChoice($9), "DegradationID" = LandUseChoice($10), "LandSubTypeID" = LandUseChoice($11),
		"PlantTypeID" = LandUseChoice($12), "ContinentID" = LandUseChoice($13), "PlantAgeID" = LandUseChoice($14),
		"SoilMoistureTypeID" = LandUseChoice($15), "BiomassID" = LandUseChoice($16), "LitterMoistureID" = LandUseChoice($17),
		"LitterTreeTypeID" = LandUseChoice($18), "GrassLandBiomass" = $19, "CropLandBiomass" = $20, "AboveGroundBiomass" = $21,
		"AboveGroundBiomassCarbon" = $22, "RootToShootRatio" = $23, "BiomassTotalCarbon" = $24, "ForestLitter" = $25,
		"MineralSoilSOCref" = $26, "LandUseDistFactor" = $27, "TotalSoilCarbon" = $28, "EmissionFactor" = $29,
		"TotalLandUseCarbon" = $30, "GrassLandTotalCarbon" = $31, "CropLandTotalCarbon" = $32, "SettlementTotalCarbon" = $33
	WHERE "LandUseProjectID" = $1;
	PERFORM LandUseProject_Derive($1);
END $$;

CREATE FUNCTION LandUseProject_D("LandUseProjectID" uuid) RETURNS void LANGUAGE sql AS $$
	DELETE FROM "LandUseBasis" WHERE "ProjectID" = $1;
	DELETE FROM "LandUseProject" WHERE "LandUseProjectID" = $1;
$$;

CREATE FUNCTION LandUseProject_GetProjectNames() RETURNS TABLE ("LandUseProjectID" uuid, "ProjectName" varchar) LANGUAGE sql STABLE AS $$
	SELECT p."LandUseProjectID", p."ProjectName" FROM "LandUseProject" p ORDER BY p."ProjectName"
$$;

-- LanduseCalculationSummary: per area the net change in carbon storage, and a Total row of the tonnes CO2 a year.
-- The per-hectare figures are text, so that the Total row can blank them.
CREATE FUNCTION LanduseCalculationSummary("ModelId" uuid)
	RETURNS TABLE ("AreaName" varchar, "DiffProjectCarbon" text, "TonsProjectCarbon" text, "YearlyEmissions" numeric)
	LANGUAGE sql STABLE AS $$
	WITH a AS (
		SELECT p."ProjectName", p."Area",
			COALESCE(p."TotalLandUseCarbon", p."GrassLandTotalCarbon", p."CropLandTotalCarbon", p."SettlementTotalCarbon", 0)
				/ p."ProjectLife" AS diff
		FROM "LandUseProject" p WHERE p."ModelID" = $1)
	SELECT n, d, t, y FROM (
		SELECT a."ProjectName" AS n, round(a.diff, 2)::text AS d, round(a.diff * 44 / 12, 2)::text AS t,
			round(a.diff * 44 / 12 * a."Area", 2) AS y, 0 AS k FROM a
		UNION ALL
		SELECT 'Total', '', '', COALESCE(round(sum(a.diff * 44 / 12 * a."Area"), 2), 0), 1 FROM a
	) s ORDER BY s.k, s.n
$$;

CREATE FUNCTION LandUseBasis_S("ModelID" uuid, "ProjectID" uuid, "ParameterType" uuid)
	RETURNS TABLE ("LandUseBasisID" uuid, "ModelID" uuid, "ProjectID" uuid, "ParameterType" uuid, "Basis" text) LANGUAGE sql STABLE AS $$
	SELECT b."LandUseBasisID", b."ModelID", b."ProjectID", b."ParameterType", b."Basis" FROM "LandUseBasis" b
	WHERE b."ModelID" = $1 AND b."ProjectID" = $2 AND b."ParameterType" = $3
$$;

-- LanduseBasis_Save: a new basis when LandUseBasisID is Guid.Empty, else that basis changed.
CREATE FUNCTION LanduseBasis_Save("ModelID" uuid, "LandUseBasisID" uuid, "ProjectID" uuid, "ParameterType" uuid, "Basis" text)
	RETURNS void LANGUAGE plpgsql AS $$
#variable_conflict use_column
BEGIN
	IF LandUseChoice($2) IS NULL THEN
		INSERT INTO "LandUseBasis" ("ModelID", "ProjectID", "ParameterType", "Basis") VALUES ($1, $3, $4, COALESCE($5, ''));
	ELSE
		UPDATE "LandUseBasis" SET "Basis" = COALESCE($5, '') WHERE "LandUseBasisID" = $2;
	END IF;
END $$;

-- DataLoader: the land-use values with the names of their choices, and a new value.
CREATE FUNCTION GetLandUseLookupList() RETURNS TABLE ("ValueType" varchar, "LandUseType" varchar,
	"Domain" varchar, "LandType" varchar, "LandSubType" varchar, "Continent" varchar, "PlantType" varchar, "PlantAge" varchar,
	"SoilType" varchar, "MoistureType" varchar, "AboveGroundBiomass" varchar, "Degradation" varchar, "Value" numeric,
	"MinValue" numeric, "MaxValue" numeric) LANGUAGE sql STABLE AS $$
	SELECT vt."Description", lu."Description", d."Description", lt."Description", lst."Description",
		c."Description", pt."Description", pa."Description", st."Description", mt."Description", agb."Description",
		deg."Description", trim_scale(v."Value"), trim_scale(v."MinValue"), trim_scale(v."MaxValue")
	FROM "LandUseValue" v
		JOIN "Lookup" vt ON vt."LookupID" = v."ValueTypeID"
		LEFT JOIN "Lookup" lu ON lu."LookupID" = v."LandUseTypeID"
		LEFT JOIN "Lookup" d ON d."LookupID" = v."DomainID"
		LEFT JOIN "Lookup" lt ON lt."LookupID" = v."LandTypeID"
		LEFT JOIN "Lookup" lst ON lst."LookupID" = v."LandSubTypeID"
		LEFT JOIN "Lookup" c ON c."LookupID" = v."ContinentID"
		LEFT JOIN "Lookup" pt ON pt."LookupID" = v."PlantTypeID"
		LEFT JOIN "Lookup" pa ON pa."LookupID" = v."PlantAgeID"
		LEFT JOIN "Lookup" st ON st."LookupID" = v."SoilTypeID"
		LEFT JOIN "Lookup" mt ON mt."LookupID" = v."MoistureTypeID"
		LEFT JOIN "Lookup" agb ON agb."LookupID" = v."AboveGroundBiomassID"
		LEFT JOIN "Lookup" deg ON deg."LookupID" = v."DegradationID"
	ORDER BY vt."SortOrder", lu."SortOrder", d."SortOrder", lt."SortOrder", v."Value"
$$;

CREATE FUNCTION LandUseLookup_I("ValueTypeID" uuid, "LandUseTypeID" uuid DEFAULT NULL, "DomainID" uuid DEFAULT NULL,
	"LandTypeID" uuid DEFAULT NULL, "LandSubTypeID" uuid DEFAULT NULL, "PlantTypeID" uuid DEFAULT NULL,
	"ContinentID" uuid DEFAULT NULL, "SoilTypeID" uuid DEFAULT NULL, "MoistureTypeID" uuid DEFAULT NULL,
	"PlantAgeID" uuid DEFAULT NULL, "AboveGroundBiomassID" uuid DEFAULT NULL, "DegradationID" uuid DEFAULT NULL,
	"Value" numeric DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
	INSERT INTO "LandUseValue" ("ValueTypeID", "LandUseTypeID", "DomainID", "LandTypeID", "LandSubTypeID", "PlantTypeID",
		"ContinentID", "SoilTypeID", "MoistureTypeID", "PlantAgeID", "AboveGroundBiomassID", "DegradationID", "Value")
	VALUES (LandUseChoice($1), LandUseChoice($2), LandUseChoice($3), LandUseChoice($4), LandUseChoice($5), LandUseChoice($6),
		LandUseChoice($7), LandUseChoice($8), LandUseChoice($9), LandUseChoice($10), LandUseChoice($11), LandUseChoice($12), $13)
$$;
