#!/usr/bin/env python3
"""Stand-in for the NGSS schedule API, written from diaFindGames' calls; it serves games from a JSON file.

python3 stubs/ngss_api.py --port P --key K GAMES_FILE
GAMES_FILE maps a league id ("00" NBA, "10" WNBA, "20" G-League) to its list of games.
GET /Leagues/{league}/games?FromDate=YYYY-MM-DD&ToDate=YYYY-MM-DD&Limit=N answers that league's
games whose gameTimeUTC date lies from FromDate to ToDate, in time order, at most Limit of them.
"""
import argparse, json, re
from datetime import datetime, timezone
from http.server import BaseHTTPRequestHandler, HTTPServer
from urllib.parse import urlsplit, parse_qs

args = argparse.ArgumentParser()
args.add_argument("--port", type=int, required=True)
args.add_argument("--key", required=True)
args.add_argument("games_file")
args = args.parse_args()
with open(args.games_file, encoding="utf-8") as f:
    LEAGUES = json.load(f)


class Handler(BaseHTTPRequestHandler):
    def do_GET(self):
        if self.headers.get("x-api-key") != args.key:
            return self.send_error(403)
        url = urlsplit(self.path)
        match = re.fullmatch(r"/Leagues/([^/]+)/games", url.path)
        if not match:
            return self.send_error(404)
        query = {k: v[0] for k, v in parse_qs(url.query).items()}
        limit = int(query.get("Limit", 100))
        games = sorted((g for g in LEAGUES.get(match.group(1), [])
                        if query.get("FromDate", "") <= g["gameTimeUTC"][:10] <= query.get("ToDate", "9999")),
                       key=lambda g: g["gameTimeUTC"])[:limit]
        meta = {"version": 1, "code": 200, "request": self.path, "time": datetime.now(timezone.utc).isoformat(),
                "count": len(games), "limit": limit}
        body = json.dumps({"meta": meta, "data": games}).encode()
        self.send_response(200)
        self.send_header("Content-Type", "application/json")
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)


HTTPServer(("127.0.0.1", args.port), Handler).serve_forever()
